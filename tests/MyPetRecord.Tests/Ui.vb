Imports System.Reflection

''' <summary>
''' Runs the program's windows inside a test: answers the modal windows as a user would (message
''' boxes with Answer, the program's own timed messages closed at once) and records what they said.
''' </summary>
Public Module Ui
    Public ReadOnly Said As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    ''' <summary>What a file or folder dialog is answered with; Nothing cancels it.</summary>
    Public ChosenPath As String
    Private WithEvents Watch As Timer

    ''' <summary>Where the tests' build put the program's files.</summary>
    Public ReadOnly Property BuildFolder As String = IO.Path.GetDirectoryName(New Uri(GetType(Ui).Assembly.CodeBase).LocalPath)

    ''' <summary>
    ''' A fresh database and no recorded messages, for each test. The program keeps its files beside
    ''' the running executable, which under the test runner is the runner's own folder.
    ''' </summary>
    Public Sub Reset()
        IO.File.Copy(IO.Path.Combine(BuildFolder, "clean.mdb"), IO.Path.Combine(Application.StartupPath, "petRecord.mdb"), True)
        Said.Clear()
        Answer = DialogResult.Yes
        ChosenPath = Nothing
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

    ''' <summary>Calls a private handler of a form, as the click on its button does.</summary>
    Public Sub Click(target As Object, handler As String)
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, {target, EventArgs.Empty})
    End Sub

    Private Sub WatchTick(sender As Object, e As EventArgs) Handles Watch.Tick
        For Each window In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf window Is FrmMessage Then
                Said.Add(DirectCast(window, FrmMessage).lblTitle.Text)
                window.Close()
            ElseIf window.GetType().Name = "MessageBoxForm" Then
                Said.Add(CStr(window.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(window)))
                window.DialogResult = Answer
            ElseIf window.GetType() Is GetType(Form) AndAlso window.Modal Then
                Said.Add(String.Join(" ", window.Controls.OfType(Of Label).Select(Function(l) l.Text)))
                window.Close()
            End If
        Next
    End Sub
End Module
