Imports System.Reflection

''' <summary>
''' Runs the program's windows inside a test: answers the modal windows as a user would (message
''' boxes with Answer, file and folder dialogs with ChosenPath, the program's own timed messages
''' closed at once) and records what they said.
''' </summary>
Public Module Ui
    Public ReadOnly Said As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    ''' <summary>What a file or folder dialog is answered with; Nothing cancels it.</summary>
    Public ChosenPath As String
    ''' <summary>What a test does with the program's own dialogs as they open, once each.</summary>
    Public OnDialog As Action(Of Form)
    ''' <summary>What a test does with the program's timed messages before they are read and closed.</summary>
    Public OnMessage As Action(Of Form)
    Public Fault As Exception
    Private ReadOnly Handled As New HashSet(Of Form)
    Private WithEvents Watch As Timer
    Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    ''' <summary>Where the tests' build put the program's files.</summary>
    Public ReadOnly Property BuildFolder As String = IO.Path.GetDirectoryName(New Uri(GetType(Ui).Assembly.CodeBase).LocalPath)

    ''' <summary>
    ''' No window open, a fresh database and no recorded messages, for each test. The program keeps
    ''' its files beside the running executable, which under the test runner is the runner's folder.
    ''' </summary>
    Public Sub Reset()
        For Each window In Application.OpenForms.Cast(Of Form).ToList()
            window.Close()
        Next
        IO.File.Copy(IO.Path.Combine(BuildFolder, "clean.mdb"), IO.Path.Combine(Application.StartupPath, "petRecord.mdb"), True)
        IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "css"))
        For Each file In IO.Directory.GetFiles(IO.Path.Combine(BuildFolder, "css"))
            IO.File.Copy(file, IO.Path.Combine(Application.StartupPath, "css", IO.Path.GetFileName(file)), True)
        Next
        Said.Clear()
        Answer = DialogResult.Yes
        ChosenPath = Nothing
        OnDialog = Nothing
        OnMessage = Nothing
        Fault = Nothing
        If Watch Is Nothing Then
            Watch = New Timer With {.Interval = 50}
            Watch.Start()
        End If
    End Sub

    Public Sub Pump(milliseconds As Integer)
        Dim until = Now.AddMilliseconds(milliseconds)
        While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Public Function Sql(query As String) As DataTable
        Return Common.GetDataFromDatabase(query)
    End Function

    ''' <summary>Runs a statement, its placeholders bound to the values in order.</summary>
    Public Sub Run(statement As String, ParamArray values As Object())
        ' The program's own OleDbCommand, which the tests can't name beside System.Data's.
        Dim command As Object = Activator.CreateInstance(GetType(FrmMain).Assembly.GetType("System.Data.OleDb.OleDbCommand"))
        For Each value In values
            command.Parameters.AddWithValue("@value", value)
        Next
        Common.UpdateDatabase(statement, Nothing, command)
    End Sub

    ''' <summary>Calls a private handler of a form, as the click on its button does.</summary>
    Public Sub Click(target As Object, handler As String)
        target.GetType().GetMethod(handler, Hidden Or BindingFlags.Public).Invoke(target, {target, EventArgs.Empty})
    End Sub

    ''' <summary>Raises a control's own event, such as OnClick or OnDoubleClick, as the mouse does.</summary>
    Public Sub Raise(control As Control, onEvent As String)
        GetType(Control).GetMethod(onEvent, Hidden).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True).Single(), T)
    End Function

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault()
    End Function

    Private Sub WatchTick(sender As Object, e As EventArgs) Handles Watch.Tick
        For Each window In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf window Is FrmMessage OrElse TypeOf window Is frmVotingNotAllowed Then
                If OnMessage IsNot Nothing Then Steer(window, OnMessage)
                Said.Add(Find(Of Label)(window, "lblTitle").Text)
                window.Close()
            ElseIf window.GetType().Name = "MessageBoxForm" Then
                Said.Add(CStr(window.GetType().GetField("msgbox_text", Hidden).GetValue(window)))
                window.DialogResult = Answer
            ElseIf window.GetType().Name = "DialogForm" Then
                AnswerFileDialog(window, window.GetType().GetField("owner", Hidden).GetValue(window))
            ElseIf window.GetType() Is GetType(Form) AndAlso window.Modal Then
                Said.Add(String.Join(" ", window.Controls.OfType(Of Label).Select(Function(l) l.Text)))
                window.Close()
            ElseIf window.Modal AndAlso OnDialog IsNot Nothing AndAlso Handled.Add(window) Then
                window.BeginInvoke(New Action(Sub() Steer(window, OnDialog)))
            End If
        Next
    End Sub

    ''' <summary>Runs a test's steps on a window; a failure closes it and is raised to the test by Fault.</summary>
    Private Sub Steer(window As Form, steps As Action(Of Form))
        Try
            steps(window)
        Catch ex As Exception
            Fault = ex
            window.Close()
        End Try
    End Sub

    Private Sub AnswerFileDialog(window As Form, dialog As CommonDialog)
        If ChosenPath Is Nothing Then
            window.DialogResult = DialogResult.Cancel
        ElseIf TypeOf dialog Is FolderBrowserDialog Then
            DirectCast(dialog, FolderBrowserDialog).SelectedPath = ChosenPath
            window.DialogResult = DialogResult.OK
        Else
            DirectCast(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(dialog), ComboBox).Text = ChosenPath
            DirectCast(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dialog), Button).PerformClick()
        End If
    End Sub
End Module
