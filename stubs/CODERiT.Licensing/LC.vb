' Stand-in for the maker's CODERiT.Licensing v3.5 licence client and its licence server (not to be
' had). The server always refuses: the software is never licensed, so the licence check stays in force.
Imports CODERiT.PopUps.v3._5

Namespace Global.CODERiT.Licensing.v._3._5

    Public Class LC
        Public Enum LicenseType
            Trial
        End Enum

        Private ReadOnly _productTitle As String

        Public Sub New(request As Object, productName As String, productTitle As String, version As String, application As Type,
                       appId As String, now As Date, serverUrl As String, supportEmail As String, paymentUrl As String,
                       icon As Drawing.Icon, activations As Integer, type As LicenseType, trialDays As Integer,
                       onlineCheck As Boolean, graceDays As Integer, timeoutSeconds As Integer)
            _productTitle = productTitle
        End Sub

        ''' <summary>Whether a valid licence is held; the server grants none.</summary>
        Public ReadOnly Property CrossCheck As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property is_SoftwareHacked As Boolean
            Get
                Return False
            End Get
        End Property

        Public Function InvokeLicenseRequestOrRegister() As Boolean
            Return Refuse()
        End Function

        Public Function InvokeSoftwareUnlock() As Boolean
            Return Refuse()
        End Function

        Private Function Refuse() As Boolean
            FixedWindow.TimedPopUp($"The licence server refused the licence request for {_productTitle}.", "Licence", 3,
                                   Enumerations.MessageTypes.Information, Enumerations.ReturnTypes.None)
            Return False
        End Function
    End Class

End Namespace
