' Shows and edits one pet's medical record (vet, vet phone, ideal and current weight) and builds a
' printable HTML report of that pet's medical history. The caller sets petName and petImage before
' the form loads. Every query and save is keyed on petName through the fname column, with values
' escaped by SqlText and report text escaped by Html. The isChange flag is set by the text
' handlers and cleared after loading and after a successful save. The close and navigation buttons
' read it to offer a save first. Printing writes a temporary avatar picture and a report file
' under the user's application data folder, then hands the report to FrmPrinter.
Imports MyPetRecord.Modules

Public Class FrmMedicals
    ''' <summary>
    ''' Set by the opening form before Load; used as the fname key in every query and in the title.
    ''' </summary>
    Public petName As String
    ''' <summary>
    ''' Shown as the avatar and passed on to each form opened from here.
    ''' </summary>
    Public petImage As Image
    ''' <summary>
    ''' Created fresh on each print, so RandomNumber must not run before BtnPrintClick sets it.
    ''' </summary>
    Dim objRandom As Random
    ''' <summary>
    ''' Dirty flag: true only while unsaved edits exist and a vet name is entered.
    ''' </summary>
    Dim isChange As Boolean

    'Load form information
    Private Sub FrmMedicalsLoad(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Setup title
        Me.lblTitle.Text = petName & "'s Medical Information"
        Me.Text = petName & "'s Medical Information"
        Me.picAvatar.Image = petImage
        Call LoadInformation()
        ' Cleared after LoadInformation because filling the controls raises their TextChanged
        ' handlers, which would otherwise mark freshly loaded data as changed.
        isChange = False

        Me.Text = GetEditedText(Me.Text)
        Me.Icon = BrandIcon
    End Sub

    Private Sub LoadInformation()
        FillCombobox(cboVetName, "SELECT vetname FROM vets", True)
        Dim _row As DataRow
        ' Because of the inner join, only medicals rows whose vetname has a vets row come back. If
        ' several rows match, the last one's values stay in the controls; with no match the
        ' controls are left as they were.
        For Each _row In GetDataFromDatabase("SELECT medicals.*,vets.vetphonenumber  from medicals Inner Join vets On medicals.vetname=vets.vetname  WHERE fname='" & SqlText(petName) & "'", Nothing).Rows

            Me.cboVetName.Text = _row.Item("vetname")
            Me.txtPhoneNumber.Text = _row.Item("vetphonenumber")
            Me.txtIdealWeight.Text = _row.Item("idealweight")

            Me.txtCurrentWeight.Text = _row.Item("currentweight")

        Next
    End Sub

    ' Puts a stored value into the report as text, so its characters show as they are and not as
    ' markup.
    Private Shared Function Html(ByVal value As Object) As String
        ' Convert.ToString turns a DBNull field into an empty string, so blank columns print as
        ' empty cells.
        Return Net.WebUtility.HtmlEncode(Convert.ToString(value))
    End Function

    ' Doubles single quotes so a value can be placed inside a SQL string literal
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        ' For example, O'Brien becomes O''Brien; Nothing passes through unchanged.
        Return value.Replace("'", "''")
    End Function

    Private Sub BtnPrintClick(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Dim folderPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Dim isAltRow As Boolean
        Dim tempPicture As String
        Dim dt_pets, dt_medicals, dt_vaccinations, dt_vetvisit, dt_healthissues, dt_worming As DataTable
        Dim strHtml As String
        Dim row_vaccinations, row_vetvisits, row_healthissues, row_wormings As DataRow
        Try
            ' Restored in the Finally block whether or not the report is built.
            Me.Cursor = Cursors.WaitCursor

            objRandom = New Random()

            ' The random suffix (0 to 999,999,998, since Next excludes its upper bound) gives each
            ' print its own picture file name.
            tempPicture = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\pet_" & RandomNumber(0, 999999999).ToString & ".jpg"
            WriteImageToFile(Me.picAvatar.Image, tempPicture)

            ' Rows(0) is read below from this table and the medicals table, so a pet without a
            ' pets or medicals row raises an exception and ends in the generic error message.
            dt_pets = GetDataFromDatabase("Select dateofbirth from pets where fname='" & SqlText(Me.petName) & "'", Nothing)
            dt_medicals = GetDataFromDatabase("Select idealweight,currentweight from medicals where fname='" & SqlText(Me.petName) & "'", Nothing)

            dt_vaccinations = GetDataFromDatabase("Select * from vaccinations where fname='" & SqlText(Me.petName) & "'", Nothing)
            dt_vetvisit = GetDataFromDatabase("Select * from vetvisits where fname='" & SqlText(Me.petName) & "'", Nothing)
            dt_healthissues = GetDataFromDatabase("Select * from healthissues where fname='" & SqlText(Me.petName) & "'", Nothing)
            dt_worming = GetDataFromDatabase("Select * from worming where fname='" & SqlText(Me.petName) & "'", Nothing)

            'Read and build html string
            strHtml = System.IO.File.ReadAllText(Application.StartupPath & "\css\template.html")
            ' Backslashes become forward slashes so the folder reads as a URL path inside the
            ' HTML.
            strHtml = strHtml.Replace("{#CSSPath}", Application.StartupPath.Replace("\", "/") & "/css")
            strHtml = strHtml.Replace("{#PetName}", Html(Me.petName))

            strHtml = strHtml.Replace("{#AvatarPath}", tempPicture.Replace("\", "/"))

            ' An empty or unparsable date of birth makes Parse throw, which the Catch below
            ' handles.
            strHtml = strHtml.Replace("{#DateofBirth}", DateTime.Parse(dt_pets.Rows(0).Item("dateofbirth").ToString).Date.ToString)
            strHtml = strHtml.Replace("{#YearOld}", CalculateAge(dt_pets.Rows(0).Item("dateofbirth")))

            strHtml = strHtml.Replace("{#IdealWeight}", Html(dt_medicals.Rows(0).Item("idealweight")))
            strHtml = strHtml.Replace("{#CurrentWeight}", Html(dt_medicals.Rows(0).Item("currentweight")))


            'Fill data for vaccinations

            isAltRow = True
            ' isAltRow flips after each row; the vaccination and health tables start with the alt
            ' class, the visit and worming tables without it.
            For Each row_vaccinations In dt_vaccinations.Rows
                ' Each row replaces the placeholder with its table row followed by the placeholder
                ' again, since the doubled braces give a literal {#Vaccinations}. The next row
                ' therefore lands after it: with two rows the template gets row one with class
                ' alt, then row two, then the placeholder.
                strHtml = strHtml.Replace("{#Vaccinations}", String.Format("<tr{0}> <td>{1}</td> <td>{2}</td> <td>{3}</td> </tr>{4}{{#Vaccinations}}",
                                                                           IIf(isAltRow, " class='alt'", ""), Html(row_vaccinations("sdate")),
                                                                           Html(row_vaccinations("vaccinationfor")), Html(row_vaccinations("productused")), Environment.NewLine))
                isAltRow = Not isAltRow
            Next

            'Fill vet visits
            isAltRow = False
            For Each row_vetvisits In dt_vetvisit.Rows
                ' Same append pattern for vet visits, with four cells per row.
                strHtml = strHtml.Replace("{#VetVisits}", String.Format("<tr{0}> <td>{1}</td> <td>{2}</td> <td>{3}</td> <td>{4}</td> </tr>{5}{{#VetVisits}}",
                                                                        IIf(isAltRow, " class='alt'", ""), Html(row_vetvisits("sdate")), Html(row_vetvisits("reason")),
                                                                        Html(row_vetvisits("treatment")), Html(row_vetvisits("medication")), Environment.NewLine))
                isAltRow = Not isAltRow
            Next

            'Fill health issues
            isAltRow = True
            For Each row_healthissues In dt_healthissues.Rows
                ' Same append pattern for health issues.
                strHtml = strHtml.Replace("{#HealthIssues}", String.Format("<tr{0}> <td>{1}</td> <td>{2}</td> <td>{3}</td> <td>{4}</td> </tr>{5}{{#HealthIssues}}",
                                                                           IIf(isAltRow, " class='alt'", ""), Html(row_healthissues("sdate")), Html(row_healthissues("problem")),
                                                                           Html(row_healthissues("saction")), Html(row_healthissues("sresult")), Environment.NewLine))
                isAltRow = Not isAltRow
            Next


            'Fill wormings

            isAltRow = False
            For Each row_wormings In dt_worming.Rows
                ' Same append pattern for wormings.
                strHtml = strHtml.Replace("{#Wormings}", String.Format("<tr{0}> <td>{1}</td> <td>{2}</td> <td>{3}</td> </tr>{4}{{#Wormings}}",
                                                                       IIf(isAltRow, " class='alt'", ""), Html(row_wormings("sdate")), Html(row_wormings("treatmentfor")),
                                                                       Html(row_wormings("productused")), Environment.NewLine))
                isAltRow = Not isAltRow
            Next


            ' Strips the placeholders left after the loops, so an empty table renders with no rows
            ' and no marker text.
            strHtml = strHtml.Replace("{#Vaccinations}", "").Replace("{#VetVisits}", "").Replace("{#HealthIssues}", "").Replace("{#Wormings}", "")


            ' The same file name is overwritten on every print.
            System.IO.File.WriteAllText(folderPath & "\Medical_Report.html", strHtml)

            Dim Frm As New FrmPrinter
            Frm.ShowForm(folderPath & "\Medical_Report.html")
            ' The report's picture is needed only while it is shown.
            IO.File.Delete(tempPicture)

        Catch ex As Exception
            Dim myFrm As New FrmMessage
            ' Every failure in the print path, including a missing template file, ends here with
            ' one generic message; the exception detail is not shown.
            myFrm.ShowForm("Error", "Action Failed. Please try again later.", Common.MessageType.Err, 3)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ' Returns age from a given birthDate
    Private Function CalculateAge(ByVal birthDate As DateTime) As String
        ' A birth date in the future gives an empty string.
        If birthDate > Now Then
            Return ""
        End If

        ' NOT_SET serves both as "no borrow" for carry and as "omit this part" when the text is
        ' built.
        Const NOT_SET As Integer = 0
        Const MISSING_DAY As Integer = -1

        Dim days As Integer
        Dim carry As Integer
        Dim totalMonths As Integer

        Dim daysInMonths(12) As Integer
        ' February is stored as MISSING_DAY and is replaced below by 28 or 29, based on the year of
        ' the month before today.
        daysInMonths = New Integer() {31, MISSING_DAY, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}

        carry = NOT_SET

        'Calculates days until birthday
        If birthDate.Day > Now.Day Then
            ' The day is borrowed using the length of the month before today. For a birth on
            ' 2020-03-15 and a today of 2024-01-10, carry = 31 (December) and days = 10 + 31 - 15 =
            ' 26.
            carry = daysInMonths(Now.AddMonths(-1).Month - 1)
        End If

        'Checks if the days of February are missing
        If carry = MISSING_DAY Then

            If DateTime.IsLeapYear(Now.AddMonths(-1).Year) Then
                carry = 29
            Else
                carry = 28
            End If

        End If

        ' After a borrow, carry becomes 1 so the month step counts one more month as used.
        If carry <> NOT_SET Then
            days = (Now.Day + carry) - birthDate.Day
            carry = 1
        Else
            days = Now.Day - birthDate.Day
        End If

        'Calculates months until birthday
        If (birthDate.Month + carry) > Now.Month Then
            ' Continuing the example from the day step: birth month 3 plus carry 1 is 4, which is
            ' above January, so totalMonths = 13 - 4 = 9 and carry = 1. Then years = 2024 - 2021 =
            ' 3, giving "3 years, 9 months and 26 days old".
            totalMonths = (Now.Month + 12) - (birthDate.Month + carry)
            carry = 1
        Else
            totalMonths = Now.Month - (birthDate.Month + carry)
            carry = 0
        End If

        'Calculates years until birthday
        Dim years As Integer = Now.Year - (birthDate.Year + carry)
        ' Zero parts are dropped; a count of 1 takes the singular word and larger counts the
        ' plural.
        Dim ageText As String = IIf(years = NOT_SET, "", years & IIf(years > 1, " years,", " year,")) &
                                   IIf(totalMonths = NOT_SET, "", " " & totalMonths & IIf(totalMonths > 1, " months and", " month and")) &
                                   IIf(days = NOT_SET, "", " " & days & IIf(days > 1, " days", " day"))

        ' Replace removes every "and", not only the last one: "1 year, 2 months and" becomes "1
        ' year, 2 months " and ends as "1 year, 2 months old".
        If ageText.EndsWith("and") Then
            ageText = ageText.Replace("and", "")
        End If

        ' A trailing comma remains only when years is the sole part, so "3 years," becomes "3
        ' years old".
        If ageText.EndsWith(",") Then
            ageText = ageText.Replace(",", "")
        End If
        ' A birth date of today has all parts zero and returns an empty string.
        Return IIf(String.IsNullOrEmpty(ageText.Trim), "", ageText.Trim & " old")
    End Function


    Private Function RandomNumber(min As Integer, max As Integer) As Integer
        ' Needs objRandom from BtnPrintClick; max is exclusive.
        Return objRandom.Next(min, max)
    End Function

    Private Sub BtnSaveClick(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim err1, err2 As Boolean
        Try
            ' The vet is saved by trying an update and then an insert. Either may fail, and the
            ' save stops only if both threw.
            UpdateDatabase("Update vets set vetphonenumber ='" & SqlText(txtPhoneNumber.Text) & "' where vetname = '" & SqlText(cboVetName.Text) & "'", Nothing, Nothing)
        Catch ex As Exception
            err1 = True
        End Try

        Try
            UpdateDatabase("Insert into vets(vetname,vetphonenumber) values('" & SqlText(cboVetName.Text) & "','" & SqlText(txtPhoneNumber.Text) & "')", Nothing, Nothing)
        Catch ex As Exception
            err2 = True
        End Try

        If err1 And err2 Then
            Dim frm As New FrmMessage
            frm.ShowForm("Error", "Can't save data", Common.MessageType.Err, 3)
            Exit Sub
        End If

        Try
            ' Same update-then-insert pair for the pet's medicals row. Each success resets its
            ' flag because the vet step may have left it True.
            UpdateDatabase("Update medicals set idealweight ='" & SqlText(txtIdealWeight.Text) & "', currentweight='" & SqlText(txtCurrentWeight.Text) & "', vetname='" & SqlText(cboVetName.Text) & "' where fname = '" & SqlText(petName) & "'", Nothing, Nothing)
            err1 = False
        Catch ex As Exception
            err1 = True
        End Try

        Try
            UpdateDatabase("Insert into medicals(fname,vetname,idealweight,currentweight) values('" & SqlText(petName) & "','" & SqlText(cboVetName.Text) & "','" & SqlText(txtIdealWeight.Text) & "','" & SqlText(txtCurrentWeight.Text) & "')", Nothing, Nothing)
            err2 = False
        Catch ex As Exception
            err2 = True
        End Try


        If err1 And err2 Then
            Dim frm As New FrmMessage
            frm.ShowForm("Error", "Can't save data", Common.MessageType.Err, 3)
            Exit Sub
        End If

        ' isChange is cleared only on this path, which BtnCloseClick checks to tell whether the
        ' save failed.
        isChange = False
        Dim frm2 As New FrmMessage
        frm2.ShowForm("Success", "Save data successfully", Common.MessageType.Information, 3)

    End Sub

    Private Sub BtnCloseClick(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        If isChange Then
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
                Windows.Forms.DialogResult.Yes Then
                ' PerformClick runs the save handler before this form moves on. Any error message
                ' appears first, and a save that fails keeps this form open.
                btnSave.PerformClick()
                If isChange Then Exit Sub
            End If
        End If

        ' Returns to the pet information form for the same pet before closing this one.
        Dim frm As New FrmPetInformation(petName)
        frm.Show()
        frm = Nothing
        Me.Close()
    End Sub

    ' Open Google Calendar
    Private Sub btnCalendar_Click(sender As System.Object, e As System.EventArgs) Handles btnCalendar.Click
        Try
            ' The address opens through the shell in the default browser; any failure is ignored.
            Process.Start("https://www.google.com/calendar?tab=wc")
        Catch ex As Exception
            'Do nothing.
        End Try
    End Sub

    Private Sub BtnVacinationsClick(sender As System.Object, e As System.EventArgs) Handles btnVacinations.Click
        If isChange Then
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
                Windows.Forms.DialogResult.Yes Then
                ' Unlike closing, this path opens the next form whatever the save result.
                btnSave.PerformClick()
            End If
        End If

        Dim frm As New FrmVaccination
        frm.petName = Me.petName
        frm.petImage = Me.petImage

        ' This form closes only when ShowForm returns True.
        If frm.ShowForm() Then
            Me.Close()
        End If
    End Sub

    Private Sub BtnVisitsClick(sender As System.Object, e As System.EventArgs) Handles btnVisits.Click
        If isChange Then
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
                Windows.Forms.DialogResult.Yes Then
                btnSave.PerformClick()
            End If
        End If

        Dim frm As New FrmVetVisits
        frm.petName = Me.petName
        frm.petImage = Me.petImage

        If frm.ShowForm() Then
            Me.Close()
        End If
    End Sub

    Private Sub BtnHealthClick(sender As System.Object, e As System.EventArgs) Handles btnHealth.Click
        If isChange Then
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
                Windows.Forms.DialogResult.Yes Then
                btnSave.PerformClick()
            End If
        End If

        Dim frm As New FrmHealth
        frm.petName = Me.petName
        frm.petImage = Me.petImage

        If frm.ShowForm() Then
            Me.Close()
        End If
    End Sub

    Private Sub BtnWormingsClick(sender As System.Object, e As System.EventArgs) Handles btnWormings.Click
        If isChange Then
            If MessageBox.Show("Do you want to save the data?", "Save data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
                Windows.Forms.DialogResult.Yes Then
                btnSave.PerformClick()
            End If
        End If

        Dim frm As New FrmWorming
        frm.petName = Me.petName
        frm.petImage = Me.petImage

        If frm.ShowForm() Then
            Me.Close()
        End If
    End Sub


    Private Sub CboVetNameSelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboVetName.SelectedIndexChanged
        ' Assumes the chosen name has a vets row, as the list is filled from that table; Rows(0)
        ' throws otherwise.
        Dim dt As DataTable = GetDataFromDatabase("SELECT * From vets Where vetname='" & SqlText(Me.cboVetName.Text) & "'", Nothing)
        Me.txtPhoneNumber.Text = dt.Rows(0).Item("vetphonenumber")
    End Sub

    Private Sub CboVetNameTextChanged(sender As System.Object, e As System.EventArgs) Handles cboVetName.TextChanged
        ' Counts as a change only while a vet name is entered, so edits made with a blank vet name
        ' raise no save prompt.
        isChange = Not String.IsNullOrEmpty(Me.cboVetName.Text.Trim)
    End Sub

    Private Sub TxtPhoneNumberTextChanged(sender As System.Object, e As System.EventArgs) Handles txtPhoneNumber.TextChanged
        ' Same rule as for the vet name, keyed on the vet name rather than the phone text.
        isChange = Not String.IsNullOrEmpty(Me.cboVetName.Text.Trim)
    End Sub

    Private Sub TxtIdealWeightTextChanged(sender As System.Object, e As System.EventArgs) Handles txtIdealWeight.TextChanged
        ' Same vet-name rule.
        isChange = Not String.IsNullOrEmpty(Me.cboVetName.Text.Trim)
    End Sub

    Private Sub TxtCurrentWeightTextChanged(sender As System.Object, e As System.EventArgs) Handles txtCurrentWeight.TextChanged
        ' Same vet-name rule.
        isChange = Not String.IsNullOrEmpty(Me.cboVetName.Text.Trim)
    End Sub
End Class
