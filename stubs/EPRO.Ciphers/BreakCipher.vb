' Stand-in for the maker's EPRO.Ciphers v3.5 branding cipher (not to be had). It decodes nothing: the
' branding values stay hidden, so the program falls back to its built-in name, title, icon and pictures.
Namespace Global.EPRO.Ciphers.v3._5.Asymmetric.BreakCipher

    Public NotInheritable Class BC
        Public Shared Function is_AlphaNumeric_Decode_PbKey_Valid(publicKey As String, encoded As String) As Boolean
            Return False
        End Function

        Public Shared Function AlphanumericalCryptography_Decoder(encoded As String, privateKey As String, publicKey As String) As String
            Throw New NotSupportedException("The branding cipher is not available.")
        End Function
    End Class

End Namespace
