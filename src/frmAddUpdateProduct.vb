Imports MySql.Data.MySqlClient

''' <summary>
''' Dialog that frmProduct opens in one of three modes, chosen by its adding, updating and printing
''' flags. Load reads those flags, so frmProduct must set them before showing this form, and
''' btnSave_Click reads adding again when it saves.
''' </summary>
Public Class frmAddUpdateProduct

    ' The twenty rating columns of review, in the order of frmProduct's Question 1 to 20.
    Dim questions() As String = {"accomplishes_expected_workload", "performs_duties_responsibilities", "achievement_departmnt_goals", "provides_high_quality_products", "resourceful_innovative", "makes_timely_job_decisions", "organises_work_appropriately", "identifies_utilizes_resources", "self_directed", "demonstrates_flexibility", "accept_responsibility", "demonstrates_continuous_learning", "communicates_clearly", "receives_provide_contructive_feedback", "uses_appropriate_channels_communication", "actively_participate_contributes", "builds_cooperative_working_relationship", "promotes_and_support_diversity", "arrives_on_time", "follow_process_requesting_annual_leave"}
    ''' <summary>
    ''' These labels go with questions by index, and the screen labels and the printout both use
    ''' them, so the two arrays must stay the same length and in the same order.
    ''' </summary>
    Dim titles() As String = {"Accomplishes expected workload", "Performs duties and responsibilities", "Achieves department goals", "Provides high quality products", "Resourceful and innovative", "Makes timely job decisions", "Organises work appropriately", "Identifies and utilizes resources", "Self-directed", "Demonstrates flexibility", "Accepts responsibility", "Demonstrates continuous learning", "Communicates clearly", "Receives and provides constructive feedback", "Uses appropriate channels of communication", "Actively participates and contributes", "Builds cooperative working relationships", "Promotes and supports diversity", "Arrives on time", "Follows the annual leave request process"}
    ''' <summary>
    ''' Filled in New, where ratings(i) belongs to questions(i) and titles(i). SelectedIndex 0 to 4
    ''' stands for ratings 1 to 5, and -1 means no rating has been chosen.
    ''' </summary>
    Dim ratings(19) As ComboBox
    ''' <summary>
    ''' Set in Load from the focused row's first column. It is the key for UPDATE and the "Review
    ''' No." on the printout, and Load never sets it when adding.
    ''' </summary>
    Dim reviewid As String
    ''' <summary>
    ''' Set only when an existing review is read, and used only by the printout.
    ''' </summary>
    Dim capturer As String

    Public Sub New()

        InitializeComponent()

        ' One label and one rating (1 to 5) a question, questions 1 to 10 on the left, 11 to 20 on the right.
        For i As Integer = 0 To 19

            ' i \ 10 is 0 for questions 1 to 10 and 1 for 11 to 20. For example, i = 13 gives x =
            ' 12 + 430 = 442.
            Dim x As Integer = 12 + (i \ 10) * 430
            ' Rows sit 27 px apart from y = 160. For example, i = 13 gives 13 Mod 10 = 3, so y =
            ' 160 + 81 = 241.
            Dim y As Integer = 160 + (i Mod 10) * 27

            ' The label is moved 3 px lower so its text lines up with the combo box beside it.
            Controls.Add(New Label With {.Text = (i + 1) & ". " & titles(i), .Location = New Point(x, y + 3), .AutoSize = True})
            ' DropDownList stops typed values, so SelectedIndex can only be -1 to 4, and Save's
            ' arithmetic depends on that.
            ratings(i) = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(x + 340, y), .Width = 50}
            ratings(i).Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
            Controls.Add(ratings(i))

        Next

    End Sub

    ''' <summary>
    ''' Sets the dialog up for frmProduct's adding, updating or printing: empty fields for a new
    ''' review, else the review of the row that has focus in frmProduct.ListView1.
    ''' </summary>
    Private Sub frmAddUpdateProduct_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Exactly one of Save and Print is visible in each mode.
        btnSave.Visible = Not frmProduct.printing
        btnPrint.Visible = frmProduct.printing

        For Each c As Control In Controls

            ' Printing makes the form read-only. The loop covers the generated combo boxes, but
            ' only controls placed directly on the form.
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Or TypeOf c Is DateTimePicker Then c.Enabled = Not frmProduct.printing

        Next

        ' Every field is reset here, so nothing from an earlier review shows in a new one.
        If frmProduct.adding Then

            Me.Text = "New Review"
            txtEmpID.Text = ""
            txtEmpName.Text = ""
            txtDepartment.Text = ""
            txtPhase.Text = ""
            dtpDate.Value = Today
            ' A rating of -1 leaves the box blank, and Save refuses to save while any box is
            ' blank.
            For Each r As ComboBox In ratings : r.SelectedIndex = -1 : Next

            ' A new review reads nothing from the database.
            Exit Sub

        End If

        ' A mode that is neither adding nor updating is treated as printing.
        Me.Text = If(frmProduct.updating, "Update Review", "Print Review")

        ' Update and Print act on the focused row, not on the selection. An empty list leaves no
        ' focused row.
        If frmProduct.ListView1.FocusedItem Is Nothing Then

            MsgBox("Please select record to " & If(frmProduct.updating, "update", "print"), vbExclamation, Me.Text)
            Me.Close()
            Exit Sub

        End If

        reviewid = frmProduct.ListView1.FocusedItem.Text

        Try

            ConnDB()

            cmd = New MySqlCommand("SELECT * FROM review WHERE reviewid = @reviewid", conn)
            cmd.Parameters.AddWithValue("@reviewid", reviewid)
            dr = cmd.ExecuteReader

            ' If no row matches, the fields keep whatever they already held.
            If dr.Read Then

                txtEmpID.Text = dr("remployeeid")
                txtEmpName.Text = dr("reviewempname")
                txtDepartment.Text = dr("rdepartment")
                dtpDate.Value = dr("reviewdate")
                txtPhase.Text = dr("reviewphase")
                ' A stored rating minus 1 gives the index: 3 gives index 2, which shows "3". A
                ' value outside 1 to 5 throws, and the Catch below reports it.
                For i As Integer = 0 To 19 : ratings(i).SelectedIndex = dr(questions(i)) - 1 : Next
                capturer = dr("reviewusername")

            End If

        Catch ex As Exception

            MsgBox(ex.ToString)

        Finally

            ' Runs after a failure too. conn is the module's shared connection, which each ConnDB
            ' call replaces.
            conn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Inserts the new review (capturer: the signed-in user) or updates the focused one, then
    ''' reloads frmProduct's list. An empty field saves nothing.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' The five text fields count as filled when they are not exactly "". The date always has a
        ' value, and every one of the 20 ratings must be chosen.
        If txtEmpID.Text = "" Or txtEmpName.Text = "" Or txtDepartment.Text = "" Or txtPhase.Text = "" Or Array.Exists(ratings, Function(r) r.SelectedIndex < 0) Then

            MsgBox("Please fill in all fields", vbExclamation, Me.Text)
            Exit Sub

        End If

        ' Each column name is also its parameter name, so this one list builds both the SQL text
        ' and the parameter names.
        Dim columns As New List(Of String) From {"remployeeid", "reviewempname", "rdepartment", "reviewdate", "reviewphase"}
        columns.AddRange(questions)

        Try

            If frmProduct.adding Then

                ' The capturer is written only when inserting, so an update keeps the review's
                ' first capturer.
                columns.Add("reviewusername")
                ' For columns a and b this builds "INSERT INTO review (a, b) VALUES (@a, @b)".
                sqL = "INSERT INTO review (" & String.Join(", ", columns) & ") VALUES (@" & String.Join(", @", columns) & ")"

            Else

                ' For columns a and b this builds "a = @a, b = @b".
                sqL = "UPDATE review SET " & String.Join(", ", columns.Select(Function(c) c & " = @" & c)) & " WHERE reviewid = @reviewid"

            End If

            ConnDB()

            cmd = New MySqlCommand(sqL, conn)
            cmd.Parameters.AddWithValue("@remployeeid", txtEmpID.Text)
            cmd.Parameters.AddWithValue("@reviewempname", txtEmpName.Text)
            cmd.Parameters.AddWithValue("@rdepartment", txtDepartment.Text)
            ' .Date drops the time of day, so only the date is stored.
            cmd.Parameters.AddWithValue("@reviewdate", dtpDate.Value.Date)
            cmd.Parameters.AddWithValue("@reviewphase", txtPhase.Text)
            ' Adding 1 turns the index back into the rating, so index 4 is stored as 5.
            For i As Integer = 0 To 19 : cmd.Parameters.AddWithValue("@" & questions(i), ratings(i).SelectedIndex + 1) : Next
            ' The signed-in user's name, which frmLogin put into this label.
            cmd.Parameters.AddWithValue("@reviewusername", frmMain.lblUser.Text)
            cmd.Parameters.AddWithValue("@reviewid", reviewid)
            cmd.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.ToString)
            ' On failure the dialog stays open with its input, so the user can try again. Finally
            ' still closes the connection.
            Exit Sub

        Finally

            conn.Close()

        End Try

        ' The list is reloaded so it shows the new or changed row before the dialog closes.
        frmProduct.LoadReviews()
        Me.Close()

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        PrintPreviewDialog1.ShowDialog()

        ' Mono's print preview has no working print button and leaves its preview controller on the
        ' document, so the review is sent to the printer here with a standard controller.
        If MsgBox("Print this review?", vbQuestion + vbYesNo, Me.Text) = MsgBoxResult.Yes Then

            PrintDocument1.PrintController = New Printing.StandardPrintController
            PrintDocument1.Print()

        End If

    End Sub

    ''' <summary>
    ''' Draws the review on one page: its number, employee, date, phase, each question with its
    ''' rating, and the capturer.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' The page is built from the form's current fields, not read again from the database.
        Dim lines As New List(Of String) From {"Staff Performance Review", "", "Review No.: " & reviewid, "Employee ID: " & txtEmpID.Text, "Employee Name: " & txtEmpName.Text, "Department: " & txtDepartment.Text, "Review Date: " & dtpDate.Value.ToShortDateString, "Review Phase: " & txtPhase.Text, ""}

        ' ratings(i).Text is the rating number shown, or "" when no rating is chosen.
        For i As Integer = 0 To 19 : lines.Add((i + 1) & ". " & titles(i) & ": " & ratings(i).Text) : Next

        lines.Add("")
        lines.Add("Capturer: " & capturer)

        Dim y As Single = e.MarginBounds.Top

        For Each line As String In lines

            e.Graphics.DrawString(line, Me.Font, Brushes.Black, e.MarginBounds.Left, y)
            ' Each line moves down by the font's height plus 4 px. HasMorePages is never set, so
            ' the document is always one page.
            y += Me.Font.GetHeight(e.Graphics) + 4

        Next

    End Sub

End Class
