Namespace Global.ElnetoRegistration

    ''' <summary>
    ''' A reversible encoding for stored passwords, so that they are not kept as plain text.
    ''' </summary>
    Public Class CEncryption

        ''' <summary>
        ''' Encrypt XORs the UTF-8 bytes with this key, repeating it, and Base64-encodes them;
        ''' Decrypt decodes the Base64 and XORs again, which restores the text because XOR with the
        ''' same byte cancels out.
        ''' </summary>
        Private Shared ReadOnly m_key As Byte() = Encoding.UTF8.GetBytes("ElnetoSoftware")

        Public Function Encrypt(ByVal plainText As String) As String
            Return Convert.ToBase64String(Mix(Encoding.UTF8.GetBytes(plainText)))
        End Function

        Public Function Decrypt(ByVal encryptedText As String) As String
            Return Encoding.UTF8.GetString(Mix(Convert.FromBase64String(encryptedText)))
        End Function

        Private Shared Function Mix(ByVal data As Byte()) As Byte()
            Dim result(data.Length - 1) As Byte
            For i As Integer = 0 To data.Length - 1
                ' The key wraps, since byte i uses key byte i Mod its length; empty input gives an
                ' empty result.
                result(i) = data(i) Xor m_key(i Mod m_key.Length)
            Next
            Return result
        End Function

    End Class

End Namespace
