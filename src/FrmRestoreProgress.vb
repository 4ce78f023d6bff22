' Copies the records of a backup database (sRecord.mdb) into the live one (petRecord.mdb), table
' by table, adding only backup rows whose key is not already in the live table. A one-shot timer
' starts the BackgroundWorker, whose DoWork runs RunRestore off the UI thread. RunRestore reaches
' the form only through Me.Invoke: ShowStat for each status line, and one final block that shows
' the result and sets DialogResult to OK. A failure anywhere sets Abort instead, and
' RunWorkerCompleted closes the form either way. OverWriteRec must be set before the timer fires,
' since RunRestore reads it midway.
Imports System.Data.OleDb
Imports System.Threading

Public Class FrmRestoreProgress
    ''' <summary>
    ''' When True, every live pet whose fname matches a non-blank backup fname is deleted before the
    ''' pet inserts, so the backup copy takes its place; rows of the other tables are never deleted.
    ''' </summary>
    Public OverWriteRec As Boolean

    ''' <summary>
    ''' Convert.ToString gives an empty string for Nothing, and doubling each quote keeps the value
    ''' inside a single-quoted SQL literal, so "O'Neil" is written as O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Takes no arguments, so each use wraps a lambda that captures what it needs, the status text
    ''' in ShowStat and petsAdded in the final block.
    ''' </summary>
    Private Delegate Sub RunRestoreInvoker()

    ''' <summary>
    ''' Shows a step of the restore, which runs on the worker thread, in lblStat on the UI thread.
    ''' </summary>
    Private Sub ShowStat(ByVal text As String)
        ' Invoke is synchronous, so the worker waits until the label has changed before it goes
        ' on.
        Me.Invoke(New RunRestoreInvoker(Sub() lblStat.Text = text))
    End Sub

    Private Sub RunRestore()
            ' sCon is only ever read from: it is the backup that rows are taken from.
            Dim sCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & Application.StartupPath & "\sRecord.mdb;Jet OLEDB:Database Password='DB_PASSWORD_PLACEHOLDER'")
            ' dCon is only read as well, to collect the keys already present in the live tables.
            Dim dCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & Application.StartupPath & "\petRecord.mdb;Jet OLEDB:Database Password='DB_PASSWORD_PLACEHOLDER'")
            Dim sData = New DataTable
            ShowStat("Updating Pet Breed Database...")
            ' Each of the 13 status steps pauses 600 ms so its text stays readable, which adds at
            ' least 7.8 seconds to every restore.
            Thread.Sleep(600)
            Dim sQuery As New List(Of String)
            ' Contains compares strings exactly and scans the whole list, so "Collie" and "collie"
            ' count as different keys, and the cost grows with live rows times backup rows.
            Dim liveKeys As New List(Of String)
            ' liveKeys is reused for each table as the list of key values already in the live data.
            ' A backup row is skipped when its key matches any of them.
            For Each row As DataRow In Common.GetAllDataFromTable("PetBreed", dCon).Rows
                liveKeys.Add(row("PetBreed"))
            Next
            For Each row As DataRow In Common.GetAllDataFromTable("PetBreed", sCon).Rows
                If Not liveKeys.Contains(row("PetBreed")) Then
                    ' No column list is given, so the two values fill the table's columns in
                    ' order, type first and breed second.
                    sQuery.Add("Insert Into PetBreed Values('" & SqlText(row("PetType")) & "','" & SqlText(row("PetBreed")) & "')")
                End If
            Next
            If sQuery.Count > 0 Then
                Common.ExcuteManyQuery(sQuery, Nothing, Nothing)
            End If

            ShowStat("Searching for Pets Record...")
            Thread.Sleep(600)
            sQuery.Clear()
            sData.Clear()
            ' The backup pets are kept in sData because they are walked twice, once for the
            ' deletes and again for the inserts.
            sData = Common.GetAllDataFromTable("Pets", sCon)

            If OverWriteRec = True Then
                For Each row As DataRow In sData.Rows
                    ' A blank fname is skipped so that a backup pet without a name never deletes
                    ' the live pets that have none.
                    If Not String.IsNullOrEmpty(row("fname").ToString.Trim) Then
                        ' Deleting by name removes every live row with that fname, not just one.
                        sQuery.Add("Delete * from pets where fname='" & SqlText(row("fname")) & "'")
                    End If
                Next
            End If

            If sQuery.Count > 0 Then
                ' The deletes run before the live pet keys are read below, so a replaced pet is no
                ' longer among the keys and its backup row is inserted. Example: live Rex and
                ' Bella, backup Rex and Max; with OverWriteRec set, Rex is deleted and both Rex
                ' and Max are inserted, otherwise only Max is.
                Common.ExcuteManyQuery(sQuery, Nothing, Nothing)
            End If

            sQuery.Clear()
            liveKeys.Clear()
            For Each row As DataRow In Common.GetAllDataFromTable("Pets", dCon).Rows
                liveKeys.Add(row("fname"))
            Next

            For Each row As DataRow In sData.Rows
                If Not liveKeys.Contains(row("fname")) Then
                    ' A dateofbirth or purchasedate that DateTime.Parse cannot read, or a pedigree
                    ' that CInt cannot convert, throws, and DoWork turns that into Abort; tables
                    ' already written are not undone here.
                    sQuery.Add("Insert Into pets(fname,dateofbirth,pettype,petbreed,purchasedfrom,purchasedate,pedigree,defaultcaption) Values('" & _
                               SqlText(row("fname")) & "','" & DateTime.Parse(row("dateofbirth")) & "','" & SqlText(row("pettype")) & "','" & SqlText(row("petbreed")) & "','" & _
                               SqlText(row("purchasedfrom")) & "','" & DateTime.Parse(row("purchasedate")) & "','" & CInt(row("pedigree")) & "','" & SqlText(row("defaultcaption")) & "')")
                End If
            Next
            ' petsAdded stays 0 when no pets are new. Only the pet inserts set it, and the final
            ' message reports it.
            Dim petsAdded As Long
            If sQuery.Count > 0 Then
                ' The return value of ExcuteManyQuery for the pet inserts is what the final
                ' message reports as pets added.
                petsAdded = Common.ExcuteManyQuery(sQuery, Nothing, Nothing)
            End If

            ShowStat("Updating Pet Album Database...")
            Thread.Sleep(600)
            liveKeys.Clear()
            For Each row As DataRow In Common.GetAllDataFromTable("album", dCon).Rows
                ' Album pictures are keyed on the caption alone, across all pets, so a backup
                ' picture is skipped when any live picture, even another pet's, has the same
                ' caption.
                liveKeys.Add(row("scaption"))
            Next

            ' Each picture insert runs alone, with a command that holds only its own row's
            ' @spicture, since placeholders are bound by position.
            For Each row As DataRow In Common.GetAllDataFromTable("album", sCon).Rows
                If Not liveKeys.Contains(row("scaption")) Then
                    Dim albumCmd As New OleDbCommand
                    albumCmd.Parameters.AddWithValue("@spicture", row("spicture"))
                    ' The SQL text is built by concatenation while the picture goes through the
                    ' command's parameter, so binary data never passes through string conversion.
                    Common.ExcuteManyQuery(New List(Of String) From {"Insert Into album(fname,sCaption,sDescription,spicture,sDate) Values('" & SqlText(row("fname")) & "','" & SqlText(row("sCaption")) & "','" & SqlText(row("sDescription")) & "', " & "@spicture,'" & DateTime.Parse(row("sDate")) & "')"}, Nothing, albumCmd)
                End If
            Next

            ShowStat("Updating Pet Award Database...")
            Thread.Sleep(600)

            ' An award already in the live data, the same pet, award and date, is not inserted again.
            liveKeys.Clear()
            For Each row As DataRow In Common.GetAllDataFromTable("awards", dCon).Rows
                ' The parts are joined with "|" so that, say, pet "Ab" with award "c" and pet "A"
                ' with award "bc" give different keys.
                liveKeys.Add(row("fname") & "|" & row("award") & "|" & row("sdate"))
            Next
            For Each row As DataRow In Common.GetAllDataFromTable("awards", sCon).Rows
                If Not liveKeys.Contains(row("fname") & "|" & row("award") & "|" & row("sdate")) Then
                    Dim awardCmd As New OleDbCommand
                    awardCmd.Parameters.AddWithValue("@spicture", row("spicture"))
                    ' Column order here puts the @spicture placeholder third, between the award
                    ' and the prize.
                    Common.ExcuteManyQuery(New List(Of String) From {"Insert Into awards(fname,award,spicture,prize,sdate) Values('" & SqlText(row("fname")) & "','" & SqlText(row("award")) & "'," & "@spicture,'" & SqlText(row("prize")) & "','" & DateTime.Parse(row("sdate")) & "')"}, Nothing, awardCmd)
                End If
            Next

            ShowStat("Updating Pet Expenditures Database...")
            Thread.Sleep(600)
            sQuery.Clear()
            liveKeys.Clear()
            ' Pet and date form the key for expenditures, health issues, notes, vaccinations, vet
            ' visits and worming alike.
            For Each row As DataRow In Common.GetAllDataFromTable("expenditures", dCon).Rows
                ' Dated tables match on the pet and the date, so a backup entry is skipped only
                ' when a live entry of the same pet has the same date.
                liveKeys.Add(row("fname") & "|" & row("sdate"))
            Next

            For Each row As DataRow In Common.GetAllDataFromTable("expenditures", sCon).Rows
                If Not liveKeys.Contains(row("fname") & "|" & row("sdate")) Then
                    ' cost goes through Double.Parse before being written as a quoted literal, so
                    ' a cost it cannot read stops the restore like a bad date does.
                    sQuery.Add("Insert Into expenditures(fname,expendituretype,cost,notes,sdate) Values('" & SqlText(row("fname")) & "','" & SqlText(row("expendituretype")) & "','" & Double.Parse(row("cost")) & "','" & SqlText(row("notes")) & "','" & DateTime.Parse(row("sdate")) & "')")
                End If
            Next
            If sQuery.Count > 0 Then
                Common.ExcuteManyQuery(sQuery, Nothing, Nothing)
            End If

            ShowStat("Updating Health Issues Database...")
            Thread.Sleep(600)
            sQuery.Clear()
            liveKeys.Clear()
            For Each row As DataRow In Common.GetAllDataFromTable("healthissues", dCon).Rows
                liveKeys.Add(row("fname") & "|" & row("sdate"))
            Next

            For Each row As DataRow In Common.GetAllDataFromTable("healthissues", sCon).Rows
                If Not liveKeys.Contains(row("fname") & "|" & row("sdate")) Then
                    sQuery.Add("Insert Into healthissues(fname,problem,saction,sresult,sdate) Values('" & _
                               SqlText(row("fname")) & "','" & SqlText(row("problem")) & "','" & SqlText(row("saction")) & "','" & SqlText(row("sresult")) & "','" & DateTime.Parse(row("sdate")) & "')")
                End If
            Next
            If sQuery.Count > 0 Then
                Common.ExcuteManyQuery(sQuery, Nothing, Nothing)
            End If

            ShowStat("Updating Pet Medical Record Database...")
            Thread.Sleep(600)
            sQuery.Clear()
            liveKeys.Clear()
            ' Medical records are keyed on fname alone, so a pet holds at most one record from the
            ' backup, and one already in the live data is kept.
            For Each row As DataRow In Common.GetAllDataFromTable("medicals", dCon).Rows
                liveKeys.Add(row("fname"))
            Next

            For Each row As DataRow In Common.GetAllDataFromTable("medicals", sCon).Rows
                If Not liveKeys.Contains(row("fname")) Then
                    sQuery.Add("Insert Into medicals(fname,idealweight,currentweight,vetname) Values('" & _
                               SqlText(row("fname")) & "','" & SqlText(row("idealweight")) & "','" & SqlText(row("currentweight")) & "','" & SqlText(row("vetname")) & "')")
                End If
            Next
            If sQuery.Count > 0 Then
                Common.ExcuteManyQuery(sQuery, Nothing, Nothing)
            End If

            ShowStat("Updating Pet Notes Database...")
            Thread.Sleep(600)
            sQuery.Clear()
            liveKeys.Clear()
            For Each row As DataRow In Common.GetAllDataFromTable("notes", dCon).Rows
                liveKeys.Add(row("fname") & "|" & row("sdate"))
            Next

            For Each row As DataRow In Common.GetAllDataFromTable("notes", sCon).Rows
                If Not liveKeys.Contains(row("fname") & "|" & row("sdate")) Then
                    sQuery.Add("Insert Into notes(fname,sdate,snotes) Values('" & SqlText(row("fname")) & "','" & DateTime.Parse(row("sdate")) & "','" & SqlText(row("snotes")) & "')")

                End If
            Next
            If sQuery.Count > 0 Then
                Common.ExcuteManyQuery(sQuery, Nothing, Nothing)
            End If

            ShowStat("Updating Pet Scans Database...")
            Thread.Sleep(600)

            ' A scan already in the live data, the same pet, caption and date, is not inserted again.
            liveKeys.Clear()
            For Each row As DataRow In Common.GetAllDataFromTable("scans", dCon).Rows
                ' Scans need pet, caption and date all to match, unlike album pictures, which
                ' match on caption only.
                liveKeys.Add(row("fname") & "|" & row("scaption") & "|" & row("sdate"))
            Next
            For Each row As DataRow In Common.GetAllDataFromTable("scans", sCon).Rows
                If Not liveKeys.Contains(row("fname") & "|" & row("scaption") & "|" & row("sdate")) Then
                    Dim scanCmd As New OleDbCommand
                    scanCmd.Parameters.AddWithValue("@spicture", row("spicture"))
                    ' As with album and awards, each scan is inserted on its own with a fresh
                    ' command carrying only its picture.
                    Common.ExcuteManyQuery(New List(Of String) From {"Insert Into scans(fname,scaption,sDescription,spicture,extension,sdate) Values('" & SqlText(row("fname")) & "','" & _
                               SqlText(row("scaption")) & "','" & SqlText(row("sDescription")) & "'," & "@spicture,'" & SqlText(row("extension")) & "','" & DateTime.Parse(row("sdate")) & "')"}, Nothing, scanCmd)
                End If
            Next

            ShowStat("Updating Vaccinations Database...")
            Thread.Sleep(600)
            sQuery.Clear()
            liveKeys.Clear()
            For Each row As DataRow In Common.GetAllDataFromTable("vaccinations", dCon).Rows
                liveKeys.Add(row("fname") & "|" & row("sdate"))
            Next

            For Each row As DataRow In Common.GetAllDataFromTable("vaccinations", sCon).Rows
                If Not liveKeys.Contains(row("fname") & "|" & row("sdate")) Then
                    sQuery.Add("Insert Into vaccinations(fname,vaccinationfor,productused,sdate) Values('" & SqlText(row("fname")) & "','" & SqlText(row("vaccinationfor")) & "','" & SqlText(row("productused")) & "','" & DateTime.Parse(row("sdate")) & "')")
                End If
            Next
            If sQuery.Count > 0 Then
                Common.ExcuteManyQuery(sQuery, Nothing, Nothing)
            End If

            ShowStat("Updating Pet Visits Database...")
            Thread.Sleep(600)
            sQuery.Clear()
            liveKeys.Clear()
            For Each row As DataRow In Common.GetAllDataFromTable("vetvisits", dCon).Rows
                liveKeys.Add(row("fname") & "|" & row("sdate"))
            Next

            For Each row As DataRow In Common.GetAllDataFromTable("vetvisits", sCon).Rows
                If Not liveKeys.Contains(row("fname") & "|" & row("sdate")) Then
                    sQuery.Add("Insert Into vetvisits(fname,reason,treatment,medication,sdate) Values('" & SqlText(row("fname")) & "','" & SqlText(row("reason")) & "','" & _
                               SqlText(row("treatment")) & "','" & SqlText(row("medication")) & "','" & DateTime.Parse(row("sdate")) & "')")
                End If
            Next
            If sQuery.Count > 0 Then
                Common.ExcuteManyQuery(sQuery, Nothing, Nothing)
            End If

            ShowStat("Updating Pet Worming Database...")
            Thread.Sleep(600)
            sQuery.Clear()
            liveKeys.Clear()
            For Each row As DataRow In Common.GetAllDataFromTable("worming", dCon).Rows
                liveKeys.Add(row("fname") & "|" & row("sdate"))
            Next

            For Each row As DataRow In Common.GetAllDataFromTable("worming", sCon).Rows
                If Not liveKeys.Contains(row("fname") & "|" & row("sdate")) Then
                    sQuery.Add("Insert Into worming(fname,treatmentfor,productused,sdate) Values('" & SqlText(row("fname")) & "','" & SqlText(row("treatmentfor")) & "','" & _
                               SqlText(row("productused")) & "','" & DateTime.Parse(row("sdate")) & "')")
                End If
            Next
            If sQuery.Count > 0 Then
                Common.ExcuteManyQuery(sQuery, Nothing, Nothing)
            End If

            ShowStat("Updating Vets Database...")
            Thread.Sleep(600)
            sQuery.Clear()
            liveKeys.Clear()
            For Each row As DataRow In Common.GetAllDataFromTable("vets", dCon).Rows
                ' Vets are keyed on the name alone, so a live vet keeps its phone number even if
                ' the backup lists another one.
                liveKeys.Add(row("vetname"))
            Next

            For Each row As DataRow In Common.GetAllDataFromTable("vets", sCon).Rows
                If Not liveKeys.Contains(row("vetname")) Then
                    sQuery.Add("Insert Into vets(vetname,vetphonenumber) Values('" & _
                               SqlText(row("vetname")) & "','" & SqlText(row("vetphonenumber")) & "')")
                End If
            Next
            If sQuery.Count > 0 Then
                Common.ExcuteManyQuery(sQuery, Nothing, Nothing)
            End If

            dCon = Nothing
            sCon = Nothing
            ShowStat("Pet Database has been Updated!!!")
            ' The message and the result belong to the UI thread, which waits here for them.
            Me.Invoke(New RunRestoreInvoker(Sub()
                                                Dim msg As New FrmMessage
                                                ' petsAdded is captured by the lambda and read on
                                                ' the UI thread after all inserts are done.
                                                msg.ShowForm("Database Successfully Restored!", petsAdded & " pets added to database", Common.MessageType.Information, 3)
                                                Me.DialogResult = DialogResult.OK
                                            End Sub))

    End Sub

    ''' <summary>
    ''' DoWork runs the restore on the worker thread. Abort is set if any step of it fails.
    ''' </summary>
    Private Sub BackgroundWorker1DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            RunRestore()
        Catch ex As Exception
            ' The exception itself is not kept or shown; Abort is the only sign of failure the
            ' caller gets.
            Me.DialogResult = DialogResult.Abort
        End Try
    End Sub

    Private Sub BackgroundWorker1RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' RunWorkerCompleted runs on the UI thread after DoWork returns, whether the restore
        ' succeeded or failed.
        Me.Close()
    End Sub

    Private Sub TmrLoadTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLoad.Tick
        ' The timer is turned off first so it starts the worker only once; RunWorkerAsync throws
        ' if the worker is already busy.
        Me.tmrLoad.Enabled = False
        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub FrmRestoreProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
