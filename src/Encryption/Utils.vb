' Converts between byte arrays and uppercase hexadecimal text, two characters per byte. For
' even-length input, ToHex and FromHex reverse each other.
Imports System.Text

Namespace Encryption
    Friend Class Utils
        Friend Shared Function ToHex(ByVal ba As Byte()) As String
            ' Both Nothing and an empty array give an empty string.
            If ba Is Nothing OrElse ba.Length = 0 Then Return ""

            Dim sb As New StringBuilder()
            For Each b As Byte In ba
                ' X2 pads each byte to two uppercase digits, so 10 becomes "0A".
                sb.Append(String.Format("{0:X2}", b))
            Next

            Return sb.ToString()
        End Function
        Friend Shared Function FromHex(ByVal hexEncoded As String) As Byte()
            ' Both Nothing and an empty string give Nothing, not an empty array.
            If hexEncoded Is Nothing OrElse hexEncoded.Length = 0 Then Return Nothing

            Try
                ' An odd length counts its last character as a pair of its own, and the Substring
                ' then fails.
                Dim len As Int32 = (hexEncoded.Length + 1) \ 2
                Dim r As Byte() = New Byte(len - 1) {}
                For i As Int32 = 0 To len - 1
                    r(i) = Convert.ToByte(hexEncoded.Substring(i * 2, 2), 16)
                Next
                Return r
            Catch ex As Exception
                ' Any parse failure, including a non-hex character, is rethrown as a
                ' FormatException that carries the input text and keeps the original exception as
                ' its inner exception.
                Throw (New FormatException("The provided string does not appear to be Hex encoded:" + Environment.NewLine + _
                hexEncoded + Environment.NewLine, ex))
            End Try
        End Function
    End Class
End Namespace
