' Stand-in for the maker's PRITATRA.Library v3.5 (not to be had): the form helper the upload form calls.
Namespace Global.PRITATRA.Library.v3._5.Objects

    Public NotInheritable Class EForm
        ''' <summary>Whether the text is one e-mail address, such as name@example.com.</summary>
        Public Shared Function ValidateEmail(text As String) As Boolean
            Try
                Dim address As New System.Net.Mail.MailAddress(text)
                Return address.Address = text AndAlso address.Host.Contains(".")
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

End Namespace
