Namespace unichar

    Public Class UnicodeStrings

        ''' <summary>
        ''' Accented Latin letters lose their accents and the Latin letters below get their ASCII
        ''' spelling, e.g. "Ærø Café" gives "AEro Cafe". All other text, other scripts with their
        ''' marks included, comes back as it was.
        ''' </summary>
        Public Shared Function LatinToAscii(ByVal strText As String) As String
            Dim strFrom As String = "ßÆæŒœØøĐÐđðŁłÞþ"
            Dim aryTo() As String = {"ss", "AE", "ae", "OE", "oe", "O", "o", "D", "D", "d", "d", "L", "l", "TH", "th"}
            Dim sb As New System.Text.StringBuilder
            Dim chBase As Char = " "c
            Dim idx As Integer
            For Each ch As Char In strText.Normalize(System.Text.NormalizationForm.FormD)
                If Char.GetUnicodeCategory(ch) = Globalization.UnicodeCategory.NonSpacingMark Then
                    ' Letters below U+0250 are Latin; a mark on any other letter stays.
                    If AscW(chBase) >= &H250 Then sb.Append(ch)
                Else
                    chBase = ch
                    idx = strFrom.IndexOf(ch)
                    If idx >= 0 Then
                        sb.Append(aryTo(idx))
                    Else
                        sb.Append(ch)
                    End If
                End If
            Next
            Return sb.ToString.Normalize(System.Text.NormalizationForm.FormC)
        End Function

    End Class

End Namespace
