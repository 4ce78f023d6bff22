' Reads branding values from Brand.ini in the Brand folder beside the executable, where each value
' is stored encoded alongside a matching public key under the Brand section, and decodes it with a
' fixed private key. Each public property re-reads and re-decodes the file on every access, and
' nothing is cached. A failed read, decode or load falls back to a built-in resource or fixed
' text, except SplashImage, which yields Nothing.
Namespace Modules
Friend Module basBrandedInformation
    Private Const INISectionName As String = "Brand"

    ''' <summary>
    ''' Private half of the key pair; every decode in this module pairs it with a per-value public
    ''' key read from the INI.
    ''' </summary>
    Private Const BRANDING_PRIVATE_KEY As String = "YOUR_BRANDING_PRIVATE_KEY"
    Private ReadOnly Property BrandingDirectory As String
        Get
            ' Built on basMain.ApplicationPath, the executable's parent folder, so the Brand
            ' folder moves with the install.
            Return $"{basMain.ApplicationPath}\Brand"
        End Get
    End Property
    Private ReadOnly Property BrandIniFile As String
        Get
            Return $"{BrandingDirectory}\Brand.ini"
        End Get
    End Property
    Private ReadOnly Property BrandIconFileName As String
        Get
            ' Has no Try of its own; exceptions from reading or decoding surface in BrandIcon,
            ' whose Catch turns them into the default icon.
            Dim enName As String = EPRO.Library.v4.Shell.Registry.READ_APP_CONFIG(INISectionName, "ICON_NAME", BrandIniFile, Nothing, 0, False)
            Dim pbKey As String = EPRO.Library.v4.Shell.Registry.READ_APP_CONFIG(INISectionName, "ICON_NAME_PBKEY", BrandIniFile, Nothing, 0, False)
            Dim deName As String = EPRO.Ciphers.v3._5.Asymmetric.BreakCipher.BC.AlphanumericalCryptography_Decoder(enName, BRANDING_PRIVATE_KEY, pbKey)
            Return deName
        End Get
    End Property
    Public ReadOnly Property BrandIcon As Icon
        Get
            Try
                ' The decoded name is a file name relative to the Brand folder, not a full path.
                Dim iconFullPath As String = $"{BrandingDirectory}\{BrandIconFileName}"
                If IO.File.Exists(iconFullPath) Then
                    Return New Icon(iconFullPath)
                End If
            Catch ex As Exception
                'Do nothing. it will call return on MY Resources
            End Try
            Return My.Resources.Resources.MPR_Default_ICON
        End Get
    End Property
    Public ReadOnly Property BrandName As String
        Get
            Try
                Dim enName As String = EPRO.Library.v4.Shell.Registry.READ_APP_CONFIG(INISectionName, "BRAND_NAME", BrandIniFile, Nothing, 0, False)
                Dim pbKey As String = EPRO.Library.v4.Shell.Registry.READ_APP_CONFIG(INISectionName, "BRAND_NAME_PBKEY", BrandIniFile, Nothing, 0, False)
                ' Unlike the icon and image lookups, the name and title check the public key
                ' against the encoded value first, so an invalid pair falls back without a decode
                ' attempt.
                If EPRO.Ciphers.v3._5.Asymmetric.BreakCipher.BC.is_AlphaNumeric_Decode_PbKey_Valid(pbKey, enName) Then
                    Return EPRO.Ciphers.v3._5.Asymmetric.BreakCipher.BC.AlphanumericalCryptography_Decoder(enName, BRANDING_PRIVATE_KEY, pbKey)
                End If
            Catch ex As Exception
                'Do Nothing
            End Try
            Return "Contoso"
        End Get
    End Property
    Public ReadOnly Property SplashImage As Image
        Get
            Try
                Dim enName As String = EPRO.Library.v4.Shell.Registry.READ_APP_CONFIG(INISectionName, "SPLASH_IMAGE_NAME", BrandIniFile, Nothing, 0, False)
                Dim pbKey As String = EPRO.Library.v4.Shell.Registry.READ_APP_CONFIG(INISectionName, "SPLASH_IMAGE_NAME_PBKEY", BrandIniFile, Nothing, 0, False)
                Dim deName As String = EPRO.Ciphers.v3._5.Asymmetric.BreakCipher.BC.AlphanumericalCryptography_Decoder(enName, BRANDING_PRIVATE_KEY, pbKey)
                Dim splashFullPath As String = $"{BrandingDirectory}\{deName}"

                If IO.File.Exists(splashFullPath) Then
                    ' Image.FromFile keeps the file open while the image is alive, so the splash
                    ' file cannot be replaced while it is in use.
                    Return Image.FromFile(splashFullPath)
                End If
            Catch ex As Exception
                'If Not Found return Nothing
            End Try
            ' Callers must handle Nothing here, since there is no built-in splash fallback.
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property DefaultPetPic As Image
        Get
            Try
                Dim enName As String = EPRO.Library.v4.Shell.Registry.READ_APP_CONFIG(INISectionName, "DEFAULT_PET_PIC_NAME", BrandIniFile, Nothing, 0, False)
                Dim pbKey As String = EPRO.Library.v4.Shell.Registry.READ_APP_CONFIG(INISectionName, "DEFAULT_PET_PIC_NAME_PBKEY", BrandIniFile, Nothing, 0, False)
                Dim deName As String = EPRO.Ciphers.v3._5.Asymmetric.BreakCipher.BC.AlphanumericalCryptography_Decoder(enName, BRANDING_PRIVATE_KEY, pbKey)
                Dim defPetPic As String = $"{BrandingDirectory}\{deName}"

                If IO.File.Exists(defPetPic) Then
                    Return Image.FromFile(defPetPic)
                End If
            Catch ex As Exception
                'if not found, return MY resources
            End Try
            ' Returned when the entry is missing, the decode fails or the decoded file does not
            ' exist.
            Return My.Resources.defaultpic
        End Get
    End Property
    Public ReadOnly Property BrandProductTitle As String
        Get
            Try
                Dim enName As String = EPRO.Library.v4.Shell.Registry.READ_APP_CONFIG(INISectionName, "PRODUCT_TITLE", BrandIniFile, Nothing, 0, False)
                Dim pbKey As String = EPRO.Library.v4.Shell.Registry.READ_APP_CONFIG(INISectionName, "PRODUCT_TITLE_PBKEY", BrandIniFile, Nothing, 0, False)
                ' Uses the same validate-then-decode order as BrandName; basMain uses this title
                ' when it builds its license object.
                If EPRO.Ciphers.v3._5.Asymmetric.BreakCipher.BC.is_AlphaNumeric_Decode_PbKey_Valid(pbKey, enName) Then
                    Return EPRO.Ciphers.v3._5.Asymmetric.BreakCipher.BC.AlphanumericalCryptography_Decoder(enName, BRANDING_PRIVATE_KEY, pbKey)
                End If
            Catch ex As Exception
                'If Product not found on brand, return My Pet Record
            End Try
            Return "My Pet Record"
        End Get
    End Property

End Module
End Namespace
