Imports System.Security.Cryptography
Imports System.Text
Imports System.Data.OleDb
Imports system.Management
Imports System.IO
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports System.Text.RegularExpressions
Imports FtpLib

Imports EPRO.Ciphers.v3._5.Asymmetric.BreakCipher
Imports CODERiT.Licensing.v._3._5

Imports Microsoft.Win32.SafeHandles
Imports Microsoft.Win32
''' <summary>
''' Shared helpers that keep no per-instance state. They cover XML and text settings files, FTP
''' upload, image and file bytes, a machine identifier, and access to the Jet database through
''' OleDb.
''' </summary>
Public Class Common
    Public Shared ClientName
    ''' <summary>
    ''' The three FTP values are passed through Security.DecryptString before UploadFileToFtp uses
    ''' them. Each must be a string produced by Security.EncryptString with the same key; otherwise
    ''' DecryptString returns an exception message, and that message is used as the host or login.
    ''' </summary>
    Private Const FTPServer As String = "/YkDG9pfqd9VkoW6d4SevQ=="
    Private Const FTPUsername As String = "TvSkoRWMCDLuLFuI1OQyGdIQ7zbqDtUejCSx4gObZs8="
    Private Const FTPPassword As String = "TvFeoSGDYPMCxcSVv+1VXmBRNYdXDVry"
    Public Shared RegisterSoftwareUrl As String = "http://vendor.example/petcontroller.php?qry=reg"
    Public Shared UpdateSoftwareUrl As String = "http://vendor.example/petcontroller.php?qry=version"
    ''' <summary>
    ''' Built from Application.StartupPath when the class is first used, so this path and ConfigFile
    ''' follow the executable's folder, not the current directory.
    ''' </summary>
    Public Shared DownloadSoftwareUrl As String = Application.StartupPath & "\Updater.exe"
    Public Shared CodeRitUrl As String = "http://vendor.example/"
    Public Const TelroNexUrl As String = "http://www.telronex.com/album.php"
    Public Shared IntervalSettingFileName = "IntervalSetting.xml"
    Public Shared ClientAlbumDataFileName = "ClientAlbumData.txt"
    Public Shared ClientConfigFileName = "config.ini"
    Public Shared ConfigFile As String = Application.StartupPath & "\pet.dll"

    ''' <summary>
    ''' GetDefaultConnection uses this string whenever a helper receives no connection, and
    ''' UpdateLicense uses it directly. The .mdb file must sit in the startup folder.
    ''' </summary>
    Private Shared ReadOnly ConnectionString As String = "Provider= Microsoft.Jet.OLEDB.4.0;Data Source = " & Application.StartupPath & "\petRecord.mdb;Jet OLEDB:Database Password = <database-password>"
    ''' <summary>
    ''' Callers pass these as the remoteDirectory argument. UploadFileToFtp uses that argument as
    ''' given and does not run it through DecryptString.
    ''' </summary>
    Public Shared RemoteDirectoryConfig As String = "UMz9L38wgyA="
    Public Shared RemoteDirectoryImages As String = "qT2l5vgwZsSFinUfQalPHQ=="

    Enum ViewStatus
        Edit = 1
        Add = 2
        OnlyView = 3
    End Enum

    ''' <summary>
    ''' Reads elements in document order at any depth and returns the inner XML of the first element
    ''' whose name equals keyName exactly, case included. Child markup comes back raw, so
    ''' &lt;Key&gt;a&lt;b/&gt;&lt;/Key&gt; yields "a&lt;b/&gt;". A missing file or no matching
    ''' element gives "". Setting XmlResolver to Nothing stops external resources from being fetched
    ''' while reading.
    ''' </summary>
    Public Shared Function ReadXml(ByVal xmlFilePath As String, ByVal keyName As String) As String

        If File.Exists(xmlFilePath) Then
            Using xmlReader As Xml.XmlReader = New Xml.XmlTextReader(xmlFilePath) With {.XmlResolver = Nothing}
                While xmlReader.Read()
                    Select Case xmlReader.NodeType
                        Case Xml.XmlNodeType.Element
                            If xmlReader.Name = keyName Then
                                Return xmlReader.ReadInnerXml.ToString()
                            End If
                    End Select
                End While
            End Using
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Only a direct child of the root element Data is found; keyName "Interval" addresses
    ''' /Data/Interval. A missing node is not created and gives False. Setting InnerText replaces
    ''' any child markup with plain text. A missing file, malformed XML or a keyName that is not
    ''' valid XPath all end in the Catch and return False.
    ''' </summary>
    Public Shared Function WriteXml(ByVal xmlFilePath As String, ByVal keyName As String, ByVal value As String) As Boolean
        Try
            Dim doc As New Xml.XmlDocument
            doc.XmlResolver = Nothing
            doc.Load(xmlFilePath)
            Dim node As Xml.XmlNode = doc.SelectSingleNode("/Data/" + keyName)

            If Not node Is Nothing Then
                node.InnerText = value
                doc.Save(xmlFilePath)
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Gets the name of the next file based on the ftp server.
    ''' </summary>
    ''' <param name="fileName">File name.</param>
    ''' <param name="ftpConnection">Ftp connection. Used to decide if the file exists on the ftp server.</param>
    ''' <returns></returns>
    Private Shared Function GetNextFileName(ByVal fileName As String, ByVal ftpConnection As FtpConnection)
        ' Recurses until the remote directory has no file with the name. The last four characters
        ' are treated as the extension. Trace: "a.jpg" exists → "a(2).jpg"; if that exists, the
        ' stem "a(2)" matches "*(#)", so the digit 2 becomes 3 and ".jpg" is kept → "a(3).jpg".
        ' "(9)" becomes "(10)", which no longer matches the one-digit pattern, so the next clash
        ' appends "(2)" again. Names shorter than four characters make Substring throw.
        If Not ftpConnection.FileExists(fileName) Then Return fileName
        Dim rawFileName As String
        Dim copyNo As Integer
        If Not fileName.Substring(0, fileName.Length - 4) Like "*(#)" Then
            fileName = fileName.Substring(0, fileName.Length - 4) & "(2)" & fileName.Substring(fileName.Length - 4)
        Else
            rawFileName = fileName.Substring(0, fileName.Length - 6)
            copyNo = Convert.ToInt32(fileName.Substring(fileName.Length - 6, 1)) + 1

            fileName = rawFileName & copyNo.ToString & fileName.Substring(fileName.Length - 5)
        End If
        Return GetNextFileName(fileName, ftpConnection)
    End Function

    ''' <summary>
    ''' Logs in with the decrypted credentials, creates remoteDirectory if needed and changes into
    ''' it. It then picks the upload name, uploads, and returns the name used. Any exception returns
    ''' "". The Finally block closes the connection on every path. With overidde True, the chosen
    ''' name is used as is; with False, GetNextFileName picks a name not yet on the server.
    ''' </summary>
    Public Shared Function UploadFileToFtp(ByVal filePath As String, ByVal remoteDirectory As String, Optional ByVal overidde As Boolean = True, Optional ByVal SuggestedName As String = Nothing) As String
        Dim uploadName As String
        Dim ftpConnection = New FtpConnection(Security.DecryptString(FTPServer), Security.DecryptString(FTPUsername), Security.DecryptString(FTPPassword))
        Try
            ftpConnection.Open()
            ftpConnection.Login()
            ' Lets pending UI messages run between the blocking FTP calls, so a calling form keeps
            ' repainting.
            Application.DoEvents()
            If Not ftpConnection.DirectoryExists(remoteDirectory) Then
                ftpConnection.CreateDirectory(remoteDirectory)
            End If
            ftpConnection.SetCurrentDirectory(remoteDirectory)
            If Not overidde Then
                ' IIf evaluates both arguments, so both candidate names are checked against the
                ' server whichever one is returned. Comparing a String to Nothing with = treats
                ' Nothing as "", so an empty SuggestedName counts as absent.
                uploadName = IIf(Not SuggestedName = Nothing, GetNextFileName(SuggestedName, ftpConnection), GetNextFileName((New IO.FileInfo(filePath)).Name, ftpConnection))
            Else
                uploadName = IIf(Not SuggestedName = Nothing, SuggestedName, (New IO.FileInfo(filePath)).Name)
            End If
            ftpConnection.PutFile(filePath, uploadName)
            Return uploadName
        Catch ex As Exception
            Return ""
        Finally
            ftpConnection.Close()
        End Try
    End Function


    ''' <summary>
    ''' Empty text returns at once. If the first character is unchanged by ToUpper (already upper
    ''' case, a digit or punctuation), Text is left alone. Otherwise the first character is
    ''' upper-cased.
    ''' </summary>
    Public Shared Sub CapitalizeFirstLetter(ByRef textBox As TextBox)
        If Not textBox.Text = Nothing AndAlso Not textBox.Text = "" Then
        Else
            Return
        End If
        Try
            If (textBox.Text.Substring(0, 1) = textBox.Text.Substring(0, 1).ToUpper) Then
                Exit Sub
            End If
            textBox.Text = textBox.Text.Substring(0, 1).ToUpper & textBox.Text.Substring(1)
            ' Assigning Text resets the caret, so it is moved back to the end and typing continues
            ' after the last character.
            textBox.SelectionStart = textBox.Text.Length
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Empty text is not checked here. Substring(0, 1) throws on "", and the empty Catch turns that
    ''' into doing nothing.
    ''' </summary>
    Public Shared Sub CapitalizeFirstLetter(ByRef textBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        Try
            If (textBox.Text.Substring(0, 1) = textBox.Text.Substring(0, 1).ToUpper) Then
                Exit Sub
            End If
            textBox.Text = textBox.Text.Substring(0, 1).ToUpper & textBox.Text.Substring(1)
            textBox.SelectionStart = textBox.Text.Length
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' FileMode.Create replaces an existing file or creates a new one. After closing, the loop
    ''' blocks until File.Exists reports the file.
    ''' </summary>
    Public Shared Sub WriteByteArrayToFile(ByVal byteArray As Byte(), ByVal filePath As String)
        Dim fs As New FileStream(filePath, FileMode.Create)
        fs.Write(byteArray, 0, byteArray.Length)
        fs.Close()
        While Not File.Exists(filePath)

        End While
    End Sub

    ''' <summary>
    ''' Saving with the image's own RawFormat keeps its original encoding; for example, a PNG loaded
    ''' from disk is written as PNG. GetByteFromImage, by contrast, re-encodes to JPEG.
    ''' </summary>
    Public Shared Sub WriteImageToFile(ByVal imageFile As Image, ByVal filePath As String)
        Dim byteArray As Byte()
        Dim MS As New MemoryStream
        imageFile.Save(MS, imageFile.RawFormat)
        byteArray = MS.ToArray
        Dim fs As New FileStream(filePath, FileMode.Create)
        fs.Write(byteArray, 0, byteArray.Length)
        fs.Close()
    End Sub

    ''' <summary>
    ''' Re-encodes as JPEG whatever the source format. Any exception from Save, such as a Nothing
    ''' image, yields Nothing instead of throwing.
    ''' </summary>
    Public Shared Function GetByteFromImage(ByVal image As Image) As Byte()
        Try
            Dim ms As New MemoryStream
            image.Save(ms, Imaging.ImageFormat.Jpeg)
            Return ms.ToArray
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    Public Enum MessageType
        Information = 1
        Warning = 2
        Err = 3
    End Enum
    ''' <summary>
    ''' Any exception returns "", so to a caller a missing file looks the same as an empty one.
    ''' </summary>
    Public Shared Function ReadTextFile(ByVal file As String) As String
        Try
            Dim txtReader As TextReader
            txtReader = New StreamReader(file)
            Dim stringContent = txtReader.ReadToEnd
            txtReader.Close()
            Return stringContent
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' StreamWriter(path) truncates an existing file, so content replaces the whole file. Any error
    ''' returns False.
    ''' </summary>
    Public Shared Function WriteTextFile(ByVal file As String, ByVal content As String) As Boolean
        Try
            Dim txtWriter As TextWriter
            txtWriter = New StreamWriter(file)
            txtWriter.Write(content)
            txtWriter.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The upper bound fs.Length - 1 sizes the array to exactly the file length; an empty file
    ''' gives a zero-length array. Files beyond Int32 range fail at ToInt32.
    ''' </summary>
    Public Shared Function StreamFile(ByVal filename As String) As Byte()
        Dim fs As New FileStream(filename, FileMode.Open, FileAccess.Read)
        Dim ar(fs.Length - 1) As Byte
        fs.Read(ar, 0, Convert.ToInt32(fs.Length))
        fs.Close()
        Return ar
    End Function

    ''' <summary>
    ''' Joins the processor ID and the first non-empty MAC address, then reverses the characters.
    ''' For example, "ABC" &amp; "0011" gives "ABC0011", which becomes "1100CBA". A Nothing
    ''' processor ID joins as "".
    ''' </summary>
    Public Shared Function GetSystemUniqueId() As String
        Return Reverse(GetProcessorID & GetMacAddress)
    End Function
    Private Shared Function Reverse(ByVal value As String) As String
        Dim charArray As Char() = value.ToCharArray()
        Array.Reverse(charArray)
        Return New String(charArray)
    End Function
    ''' <summary>
    ''' Takes the first adapter, in the order GetAllNetworkInterfaces returns them, whose
    ''' PhysicalAddress.ToString is non-empty; that string is hex digits with no separators. It
    ''' returns "" when no adapter has one. The result can change if that adapter order changes.
    ''' </summary>
    Private Shared Function GetMacAddress() As String
        Dim netInterface As Net.NetworkInformation.NetworkInterface = Nothing
        Dim macAddress As String = ""
        For Each netInterface In NetworkInterface.GetAllNetworkInterfaces
            macAddress = netInterface.GetPhysicalAddress.ToString.Trim()
            If Not macAddress = "" Then
                Return macAddress
            End If
        Next
        Return macAddress
    End Function

    ''' <summary>
    ''' Queries WMI for Win32_Processor and keeps the ProcessorID of the first processor only. The
    ''' function name serves as the result variable. With no processors it stays Nothing,
    ''' moProcessor is Nothing, and the Dispose call throws; the empty Catch swallows that.
    ''' </summary>
    Private Shared Function GetProcessorID() As String
        Dim moProcessor As ManagementObject
        moProcessor = Nothing
        Dim searchProcessor As New ManagementObjectSearcher("Select * From Win32_Processor")
        Dim processorcollection As ManagementObjectCollection = searchProcessor.Get
        For Each moProcessor In processorcollection
            GetProcessorID = moProcessor("ProcessorID")
            Exit For
        Next
        Try
            searchProcessor.Dispose()
            searchProcessor = Nothing
            moProcessor.Dispose()
            moProcessor = Nothing
        Catch ex As Exception
        End Try
        Return GetProcessorID

    End Function

    Public Shared Function IsEmail(ByVal email As String) As Boolean

        Static exp As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex("^[_a-z0-9-]+(\.[a-z0-9-]+)*@[a-z0-9-]+(\.[a-z0-9-]+)*(\.[a-z]{2,4})$", RegexOptions.IgnoreCase)

        Return exp.IsMatch(email)

    End Function

    ''' <summary>
    ''' InStr positions are 1-based and the comparison ignores case. Trace with
    ''' "&lt;b&gt;Hi&lt;/b&gt;", start "&lt;b&gt;" and stop "&lt;/b&gt;": intStart=1, intStop=6, the
    ''' text begins at 4, and Mid returns "Hi". locatePosition becomes 6, so a later call continues
    ''' from there. If the stop string is missing, intStop is 0, the length passed to Mid is
    ''' negative, Mid throws, and the error handler returns Nothing.
    ''' </summary>
    Private Shared Function ExtractStringFromHtml(ByVal HTMLString As String, ByVal startString As String, ByVal stopString As String, Optional ByRef locatePosition As Double = 1) As String
        On Error GoTo ExtractStringFromHtml_Error
        Dim intStart, intStop As Long
        intStart = InStr(locatePosition, HTMLString, startString, CompareMethod.Text)
        If Not intStart = 0 Then
            intStop = InStr(intStart, HTMLString, stopString, CompareMethod.Text)
            intStart = intStart + Len(startString)
            locatePosition = intStop
            ExtractStringFromHtml = Mid(HTMLString, intStart, intStop - intStart)
        Else
            ExtractStringFromHtml = Nothing
        End If
        Exit Function

ExtractStringFromHtml_Error:
        Return Nothing
    End Function


    ''' <summary>
    ''' String.CompareTo compares character by character, not numerically. "10.0" against "9.0" is
    ''' negative because "1" sorts before "9".
    ''' </summary>
    Private Shared Function CompareVersions(ByVal version1 As String, ByVal version2 As String) As Integer
        Return version1.CompareTo(version2)
    End Function

    ''' <summary>
    ''' Gets the default connection.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GetDefaultConnection() As OleDbConnection
        ' Each call returns a new, unopened connection that the caller owns.
        Return New OleDbConnection(ConnectionString)
    End Function

    ''' <summary>
    ''' Gets the ID behind which any new id will be based.
    ''' </summary>
    ''' <param name="tableName">Table name.</param>
    ''' <returns>Long</returns>
    Public Shared Function GetMaxId(ByVal tableName As String, Optional ByVal con As OleDbConnection = Nothing) As Long
        ' The connection is opened here, so a supplied con must be closed; the Finally block
        ' closes it even though the caller supplied it. On an empty table MAX returns Null, and
        ' CType to Long fails and is rethrown. tableName is inserted into the SQL text as is.
        If con Is Nothing Then
            con = GetDefaultConnection()
        End If
        Dim command As New OleDbCommand
        command.CommandText = "Select MAX(Id) From " & tableName
        command.Connection = con
        command.CommandType = CommandType.Text
        con.Open()
        Try
            Return CType(command.ExecuteScalar, Long)
        Catch ex As Exception
            Throw ex
        Finally
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Fill opens a closed connection and closes it again afterwards; a connection that was already
    ''' open is left open.
    ''' </summary>
    Public Shared Function GetAllDataFromTable(ByVal tableName As String, Optional ByVal con As OleDbConnection = Nothing) As DataTable
        If con Is Nothing Then
            con = GetDefaultConnection()
        End If
        Dim da As New OleDbDataAdapter("SELECT * FROM " & tableName, con)
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Excutes many SQL query in an atomic manner.
    ''' </summary>
    ''' <param name="lstQuery">SQL query list.</param>
    ''' <returns>Number of update query.</returns>
    Public Shared Function ExcuteManyQuery(ByVal lstQuery As List(Of String), Optional ByVal con As OleDbConnection = Nothing, Optional ByVal command As OleDbCommand = Nothing) As Long
        ' Each query runs and commits on its own, with no transaction. A query that throws is
        ' skipped and not counted, so three queries where the second fails return 2 and leave the
        ' other two applied. The command is disposed and con closed here even when the caller
        ' supplied them. con must be closed on entry.
        If con Is Nothing Then
            con = GetDefaultConnection()
        End If
        If command Is Nothing Then
            command = New OleDbCommand
        End If

        command.Connection = con
        command.CommandType = CommandType.Text
        con.Open()
        Dim i As Long
        For Each query As String In lstQuery
            command.CommandText = query
            Try
                command.ExecuteNonQuery()
                i += 1
            Catch ex As Exception
            End Try
        Next
        command.Dispose()
        con.Close()
        Return i
    End Function


    ''' <summary>
    ''' Gets the return data from database by a single select statement.
    ''' </summary>
    ''' <param name="lstQuery">Query string.</param>
    ''' <param name="con">Sql connection.</param>
    ''' <returns>DataTable</returns>
    Public Shared Function GetDataFromDatabase(ByVal lstQuery As String, Optional ByVal con As OleDbConnection = Nothing) As DataTable
        ' Same pattern as GetAllDataFromTable, but runs any SELECT text, so connection handling
        ' follows Fill: a closed connection is opened and closed again.
        If con Is Nothing Then
            con = GetDefaultConnection()
        End If
        Dim da As New OleDbDataAdapter(lstQuery, con)
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' A supplied command keeps its Parameters; only CommandText, Connection and CommandType are
    ''' overwritten. This lets a caller pass a command with parameters already bound. Exceptions
    ''' propagate after Finally closes the connection.
    ''' </summary>
    Public Shared Sub UpdateDatabase(ByVal lstQuery As String, Optional ByVal con As OleDbConnection = Nothing, Optional ByVal command As OleDbCommand = Nothing)
        If con Is Nothing Then
            con = GetDefaultConnection()
        End If
        If command Is Nothing Then
            command = New OleDbCommand
        End If

        command.CommandText = lstQuery
        command.Connection = con
        command.CommandType = CommandType.Text
        con.Open()
        Try
            command.ExecuteNonQuery()
            Return
        Catch ex As Exception
            Throw ex
        Finally
            con.Close()
        End Try
    End Sub


    ''' <summary>
    '''  Used for database version updating script.
    ''' </summary>
    ''' <param name="con"></param>
    ''' <returns></returns>
    Public Shared Function CompareDBVersionWithSQL(Optional ByVal con As OleDbConnection = Nothing) As Boolean
        ' Val reads the leading number of the script text: "3.2 ALTER ..." gives 3.2, and text
        ' that starts with no number gives 0. That number is compared with column 1 of the first
        ' row of table db. True means the stored value is not lower. Reading the file and the
        ' table happen outside the Try, so their errors reach the caller. Only errors during the
        ' comparison, such as an empty table, return False.
        Dim filePath As String = Application.StartupPath & "\SQLEdit.sql"
        Dim dt As DataTable = GetAllDataFromTable("db")
        Dim sqlString As String = File.ReadAllText(filePath)
        Try
            If Val(sqlString) > dt.Rows(0).Item(1) Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike UpdateDatabase it always builds its own command, so parameters cannot be bound.
    ''' Exceptions propagate after the connection is closed.
    ''' </summary>
    Public Shared Sub dbExecuteSQL(ByVal sql As String, Optional ByVal con As OleDbConnection = Nothing)
        If con Is Nothing Then
            con = GetDefaultConnection()
        End If
        con.Open()
        Dim command As New OleDbCommand
        command.CommandText = sql
        command.Connection = con
        command.CommandType = CommandType.Text
        Try
            command.ExecuteNonQuery()
        Finally
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds only the first column of each row. isClear False appends to the items already present.
    ''' BeginUpdate and EndUpdate hold repainting until all items are added.
    ''' </summary>
    Public Shared Sub FillCombobox(ByVal combobox As ComponentFactory.Krypton.Toolkit.KryptonComboBox, ByVal query As String, Optional ByVal isClear As Boolean = True)
        If isClear Then
            combobox.Items.Clear()
        End If
        combobox.BeginUpdate()
        For Each row As DataRow In GetDataFromDatabase(query).Rows
            combobox.Items.Add(row(0))
        Next
        combobox.EndUpdate()
    End Sub
    ''' <summary>
    ''' Same behavior as the Krypton overload, for a standard WinForms ComboBox.
    ''' </summary>
    Public Shared Sub FillCombobox(ByVal combobox As Windows.Forms.ComboBox, ByVal query As String, Optional ByVal isClear As Boolean = True)
        If isClear Then
            combobox.Items.Clear()
        End If
        combobox.BeginUpdate()
        For Each row As DataRow In GetDataFromDatabase(query).Rows
            combobox.Items.Add(row(0))
        Next
        combobox.EndUpdate()
    End Sub
    ''' <summary>
    ''' Copies the schema with upper-cased column names, then all remaining rows. The reader is
    ''' neither closed nor disposed here. Two columns whose names differ only by case, such as "id"
    ''' and "ID", collide after UCase and make Columns.Add throw.
    ''' </summary>
    Private Shared Function ReaderToTable(ByVal reader As Data.OleDb.OleDbDataReader) As DataTable
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim dc As DataColumn
        Dim i As Integer
        For i = 0 To reader.FieldCount - 1
            dc = New DataColumn
            dc.ColumnName = UCase(reader.GetName(i))
            dc.DataType = reader.GetFieldType(i)
            dt.Columns.Add(dc)
        Next
        While reader.Read
            dr = dt.NewRow
            For i = 0 To reader.FieldCount - 1
                dr(i) = reader(i)
            Next
            dt.Rows.Add(dr)
        End While
        Return dt
    End Function
    Public Shared Sub UpdateLicense(ByVal licenseKey As String, ByVal email As String)
        Dim connection As New OleDbConnection(ConnectionString)
        Dim command As New OleDbCommand()
        command.Connection = connection
        command.CommandType = CommandType.Text
        ' OleDb binds "?" placeholders by position and ignores parameter names, so the license
        ' value must be added before the email value. Only the row with id 1 is changed; if it is
        ' missing, nothing is updated and no error is raised.
        command.CommandText = "Update license set license=?, email=? where id =1"
        ' If(x, "") turns a Nothing argument into an empty string.
        command.Parameters.AddWithValue("@license", If(licenseKey, ""))
        command.Parameters.AddWithValue("@email", If(email, ""))
        connection.Open()
        command.ExecuteNonQuery()
        connection.Close()
    End Sub
End Class

''' <summary>
''' Wraps the kernel32 profile functions. The shared read and write methods take the file path as an
''' argument and do not use the Path field set by the constructor.
''' </summary>
Public Class IniFile

    <Runtime.InteropServices.DllImport("kernel32")> _
    Private Shared Function WritePrivateProfileString(ByVal section As String, ByVal key As String, _
       ByVal val As String, ByVal filePath As String) As Long
    End Function
    <Runtime.InteropServices.DllImport("kernel32")> _
    Private Shared Function GetPrivateProfileString(ByVal section As String, ByVal key As String, _
       ByVal def As String, ByVal retVal As System.Text.StringBuilder, _
       ByVal size As Integer, ByVal filePath As String) As Integer
    End Function

    Public Path As String

    Public Sub New(ByVal INIPath As String)
        Path = INIPath
    End Sub
    ''' <summary>
    ''' The return value of WritePrivateProfileString is discarded, so a failed write goes
    ''' unnoticed. A path with no folder is resolved by Windows against the Windows directory, not
    ''' the application folder.
    ''' </summary>
    Overloads Shared Sub IniWriteValue(ByVal Section As String, ByVal Key As String, ByVal Value As String, ByVal IniFile As String)
        WritePrivateProfileString(Section, Key, Value, IniFile)
    End Sub
    ''' <summary>
    ''' The buffer holds 255 characters, so longer values come back truncated. A missing section or
    ''' key returns the default "", and surrounding spaces are trimmed.
    ''' </summary>
    Overloads Shared Function IniReadValue(ByVal Section As String, ByVal Key As String, ByVal IniFile As String) As String
        Dim sb As New System.Text.StringBuilder(255)
        GetPrivateProfileString(Section, Key, "", sb, 255, IniFile)
        Return sb.ToString.Trim()
    End Function
End Class

Public Class TextReadWrite

    ''' <summary>
    ''' Unlike Common.ReadTextFile, exceptions such as a missing file reach the caller.
    ''' </summary>
    Public Shared Function ReadTextFile(ByVal file As String) As String
        Dim txtReader As System.IO.TextReader
        txtReader = New System.IO.StreamReader(file)
        Dim stringContent = txtReader.ReadToEnd
        txtReader.Close()
        Return stringContent
    End Function


    ''' <summary>
    ''' Groups lines into blocks separated by blank lines; each line is trimmed, and the lines of a
    ''' block are joined by NewLine. Lines "a", " b ", "", "c" give two entries: "a" + NewLine + "b"
    ''' and "c". Only the final block is skipped when it equals an earlier entry; duplicates among
    ''' earlier blocks are kept.
    ''' </summary>
    Public Shared Function ReadTextFileInLines(ByVal file As String) As List(Of String)
        Dim lstLine As New List(Of String)
        Dim txtReader As System.IO.TextReader
        txtReader = New System.IO.StreamReader(file)

        Dim tmp As String = String.Empty
        Dim lineContent As String = String.Empty

        ' InlineAssignHelper assigns and returns the line in one expression, so the loop ends when
        ' ReadLine returns Nothing at end of file.
        While Not (InlineAssignHelper(tmp, txtReader.ReadLine())) Is Nothing
            If Not String.IsNullOrEmpty(tmp.Trim()) Then
                lineContent &= tmp.Trim & System.Environment.NewLine
            ElseIf Not String.IsNullOrEmpty(lineContent.Trim()) Then
                ' Trimming the NewLine characters removes the separator appended after the block's
                ' last line.
                lstLine.Add(lineContent.TrimEnd(System.Environment.NewLine.ToCharArray()))
                lineContent = String.Empty
            End If

        End While
        If Not String.IsNullOrEmpty(lineContent.Trim()) Then
            If Not lstLine.Contains(lineContent.TrimEnd(System.Environment.NewLine.ToCharArray())) Then
                lstLine.Add(lineContent.TrimEnd(System.Environment.NewLine.ToCharArray()))
            End If

        End If
        txtReader.Close()
        Return lstLine
    End Function

    ''' <summary>
    ''' Rewrites the whole file with NewLine and the line appended. A missing file makes
    ''' ReadTextFile throw, and that is caught as False. An existing empty file ends up starting
    ''' with a blank line.
    ''' </summary>
    Public Shared Function WriteNewLine(ByVal file As String, ByVal line As String) As Boolean
        Try
            Dim content As String = ReadTextFile(file) + System.Environment.NewLine + line
            Return WriteTextFile(file, content)
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Shared Function WriteTextFile(ByVal file As String, ByVal content As String) As Boolean
        Try
            Dim txtWriter As System.IO.TextWriter
            txtWriter = New System.IO.StreamWriter(file)
            txtWriter.Write(content)
            txtWriter.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Replaces the file's contents with content followed by a line terminator.
    ''' </summary>
    Public Shared Function WriteTextFileByLine(ByVal file As String, ByVal content As String) As Boolean
        Try
            Dim txtWriter As System.IO.TextWriter
            txtWriter = New System.IO.StreamWriter(file)

            txtWriter.WriteLine(content)
            txtWriter.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Shared Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Return value
    End Function

End Class

''' <summary>
''' Encrypt and Decrypt use DES with the first eight characters of key, taken as UTF-8 bytes, and
''' the same fixed IV. Text therefore decrypts only with an identical key and IV. DES needs an
''' 8-byte key, so those characters must encode to exactly eight bytes.
''' </summary>
Public Class Security
    'khai bao khoa ma hoa 
    Protected Shared key As String = "<encryption-key>"

    Public Shared Function EncryptString(ByVal strtext As String) As String
        Return Encrypt(strtext, key)
    End Function
    Public Shared Function DecryptString(ByVal strtext As String) As String
        Return Decrypt(strtext, key)
    End Function
    ''' <summary>
    ''' Returns Base64 of the ciphertext. On any error the exception message is returned in place of
    ''' a result, and a caller cannot tell the two apart.
    ''' </summary>
    Private Shared Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(Microsoft.VisualBasic.Left(strEncrKey, 8))
            Dim des As New DESCryptoServiceProvider
            Dim inputByteArray() As Byte = Encoding.UTF8.GetBytes(strText)
            Dim ms As New System.IO.MemoryStream
            Dim cs As New CryptoStream(ms, des.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Encrypt = Convert.ToBase64String(ms.ToArray)
        Catch ex As Exception
            Encrypt = ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Expects Base64 input produced by Encrypt. Malformed Base64, a different key or bad padding
    ''' throws, and the exception message is returned as if it were the decrypted text.
    ''' </summary>
    Private Shared Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Dim inputByteArray(strText.Length) As Byte
        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(Microsoft.VisualBasic.Left(sDecrKey, 8))
            Dim des As New DESCryptoServiceProvider
            inputByteArray = Convert.FromBase64String(strText)
            Dim ms As New System.IO.MemoryStream
            Dim cs As New CryptoStream(ms, des.CreateDecryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
            Decrypt = encoding.GetString(ms.ToArray)
        Catch ex As Exception
            Decrypt = ex.Message
        End Try
    End Function
End Class
