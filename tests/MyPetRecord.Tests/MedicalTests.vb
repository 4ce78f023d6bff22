Imports System.IO

''' <summary>The medical page (FrmMedicals), the four record pages it opens and the printed report.</summary>
Public Class MedicalTests
    ''' <summary>
    ''' Every test starts with Ui.Reset and the single pet Rex. The report test expects '3/4/2019'
    ''' to be read as month 3, day 4.
    ''' </summary>
    Public Sub New()
        Ui.Reset()
        Ui.Run("Insert Into pets(fname,dateofbirth,pettype,petbreed,purchasedate,pedigree) Values('Rex','3/4/2019','Dog','Beagle','3/4/2019',0)")
    End Sub

    ''' <summary>
    ''' Shows FrmMedicals for Rex, with the resource picture defaultpic as the pet's image.
    ''' </summary>
    Private Shared Function OpenMedicals() As FrmMedicals
        Dim medicals As New FrmMedicals With {.petName = "Rex", .petImage = Global.MyPetRecord.My.Resources.Resources.defaultpic}
        medicals.Show()
        Return medicals
    End Function

    ''' <summary>
    ''' The first save stores the vet, phone and weights. Dr Bo is added by SQL before the form is
    ''' reopened, so the vet list holds him. Picking a vet fills in that vet's phone.
    ''' </summary>
    <Fact>
    Public Sub MedicalsKeepTheVetPhoneAndWeights()
        Dim medicals = OpenMedicals()
        medicals.cboVetName.Text = "Dr Ada"
        medicals.txtPhoneNumber.Text = "555-1"
        medicals.txtIdealWeight.Text = "12"
        medicals.txtCurrentWeight.Text = "14"
        medicals.btnSave.PerformClick()
        Assert.Equal("Save data successfully", Ui.Said.Last())
        Ui.Run("Insert into vets(vetname,vetphonenumber) values('Dr Bo','555-2')")

        medicals = OpenMedicals()
        Assert.Equal({"Dr Ada", "555-1", "12", "14"}, {medicals.cboVetName.Text, medicals.txtPhoneNumber.Text, medicals.txtIdealWeight.Text, medicals.txtCurrentWeight.Text})
        medicals.cboVetName.SelectedItem = "Dr Bo"
        Assert.Equal("555-2", medicals.txtPhoneNumber.Text)
        medicals.cboVetName.SelectedItem = "Dr Ada"
        medicals.txtPhoneNumber.Text = "555-9"
        medicals.btnSave.PerformClick()
        ' Saving with a new phone updates Dr Ada's vets row instead of adding one, which leaves
        ' two vets and one medicals row for Rex.
        Assert.Equal("555-9", Ui.Sql("Select vetphonenumber from vets where vetname='Dr Ada'").Rows(0)(0))
        Assert.Equal(2, Ui.Sql("Select * from vets").Rows.Count)
        Assert.Equal("Dr Ada", Ui.Sql("Select vetname from medicals where fname='Rex'").Rows.Cast(Of DataRow).Single()(0))
    End Sub

    ''' <summary>
    ''' Each row gives the button, the list, the table, the text box names, the matching columns and
    ''' the expected refusal messages in field order. The record page opens as a dialog, so all the
    ''' steps run inside Ui.OnDialog.
    ''' </summary>
    <Theory>
    <InlineData("btnVacinations", "lstVaccination", "vaccinations", "txtVaccinationFor,txtProducts", "vaccinationfor,productused", "VaccinationFor is empty.|Product Used is empty.")>
    <InlineData("btnVisits", "lstVisitation", "vetvisits", "txtReason,txtTreatment,txtMedication", "reason,treatment,medication", "Reason is empty.|Treatment is empty.|Medication is empty.")>
    <InlineData("btnHealth", "lstHealth", "healthissues", "txtProblem,txtAction,txtResult", "problem,saction,sresult", "Problem is empty.|Action is empty.|Result is empty.")>
    <InlineData("btnWormings", "lstWorming", "worming", "txtTreatmentFor,txtProducts", "treatmentfor,productused", "TreatmentFor is empty.|Product Used is empty.")>
    Public Sub RecordPagesAddEditAndDelete(button As String, list As String, table As String, fields As String, columns As String, refusals As String)
        Dim names = fields.Split(","c)
        ' Holds the picker text after setting the date, the first column after the edit and the
        ' row count after the delete.
        Dim stored As New List(Of String)
        Ui.OnDialog = Sub(page)
                          Dim picker = Ui.Find(Of DateTimePicker)(page, "dtpDate")
                          ' 2 Jan 2020 at 15:00, which the picker is expected to show as
                          ' "02-Jan-2020 15:00:00".
                          picker.Value = New Date(2020, 1, 2, 15, 0, 0)
                          stored.Add(picker.Text)
                          Dim boxes = names.Select(Function(n) Ui.Find(Of TextBox)(page, n)).ToList()
                          ' Each box in turn is left empty while the others are filled, then Save
                          ' is clicked. That gives one refusal per field in field order, for
                          ' example two for vaccinations.
                          For Each empty In boxes
                              For Each box In boxes
                                  box.Text = If(box Is empty, "", "Value " & box.Name)
                              Next
                              Ui.Find(Of Button)(page, "btnSave").PerformClick()
                          Next
                          For Each box In boxes
                              box.Text = "First"
                          Next
                          ' With every box filled, the first save succeeds and adds row 0.
                          Ui.Find(Of Button)(page, "btnSave").PerformClick()
                          Dim rows = Ui.Find(Of ListView)(page, list)
                          rows.Items(0).Selected = True
                          ' Double-clicking the chosen row loads it for editing, so the next save
                          ' updates that row. The check reads row 0's first column as "Second".
                          Ui.Raise(rows, "OnDoubleClick")
                          boxes(0).Text = "Second"
                          Ui.Find(Of Button)(page, "btnSave").PerformClick()
                          stored.Add(CStr(Ui.Sql($"Select {columns.Split(","c)(0)} from {table}").Rows(0)(0)))
                          rows.Items(0).Selected = True
                          Ui.Raise(rows, "OnDoubleClick")
                          ' Deleting the row loaded for editing leaves a count of 0.
                          Ui.Find(Of Button)(page, "btnDelete").PerformClick()
                          stored.Add(CStr(Ui.Sql($"Select count(*) from {table}").Rows(0)(0)))
                          Ui.Find(Of Button)(page, "btnClose").PerformClick()
                      End Sub
        Ui.Find(Of Button)(OpenMedicals(), button).PerformClick()
        Assert.Null(Ui.Fault)
        ' The first names.Length + 2 messages are the refusals followed by the add's and the
        ' edit's success, for example 2 + 2 = 4 for vaccinations.
        Assert.Equal(refusals.Split("|"c).Concat({"Save data successfully", "Save data successfully"}), Ui.Said.Take(names.Length + 2))
        Assert.Equal({"02-Jan-2020 15:00:00", "Second", "0"}, stored)
    End Sub

    ''' <summary>
    ''' Rex gets medicals, two vaccinations and one worming. FrmPrinter opens as a dialog, and its
    ''' Print button is clicked inside Ui.OnDialog.
    ''' </summary>
    <Fact>
    Public Sub ReportHoldsThePetsMedicalRecords()
        Ui.Run("Insert into medicals(fname,vetname,idealweight,currentweight) values('Rex','Dr Ada','12','14')")
        Ui.Run("Insert into vaccinations(fname,vaccinationfor,productused,sdate) values('Rex','Rabies','Rabvac','1/2/2020')")
        Ui.Run("Insert into vaccinations(fname,vaccinationfor,productused,sdate) values('Rex','Distemper','Nobivac','1/3/2020')")
        Ui.Run("Insert into worming(fname,treatmentfor,productused,sdate) values('Rex','Roundworm','Drontal','1/4/2020')")
        Dim printer As FrmPrinter = Nothing
        Dim openAfterPrint As Boolean
        Ui.OnDialog = Sub(dialog)
                          printer = DirectCast(dialog, FrmPrinter)
                          ' No print dialog can be had here, so Print answers with the program's message.
                          printer.btnPrint.PerformClick()
                          ' After the failed print the printer form is expected to stay open.
                          openAfterPrint = printer.Visible
                          printer.Close()
                      End Sub
        OpenMedicals().btnPrint.PerformClick()
        Assert.Null(Ui.Fault)
        Assert.NotNull(printer)
        Assert.True(openAfterPrint)
        Assert.Equal("Action Failed. Please try again later.", Ui.Said.Single())
        ' The report is written as Medical_Report.html under the user's application data folder.
        Dim html = File.ReadAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Medical_Report.html"))
        Assert.Contains("Rex - Medical Report", html)
        Assert.Contains(New Date(2019, 3, 4).ToString(), html)
        ' The pet's age text ends in " old".
        Assert.Contains(" old", html)
        Assert.Contains("<td>12</td>", html)
        Assert.Contains("<td>14</td>", html)
        Assert.Contains("<td>Rabies</td> <td>Rabvac</td>", html)
        Assert.Contains("<td>Distemper</td> <td>Nobivac</td>", html)
        Assert.Contains("<td>Roundworm</td> <td>Drontal</td>", html)
        ' No "{#" text may be left in the page.
        Assert.DoesNotContain("{#", html)
    End Sub
End Class
