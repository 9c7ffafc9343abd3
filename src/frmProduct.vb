' Shows employee performance review records in a ListView and opens frmAddUpdateProduct in add,
' update or print mode. LoadReviews fills the list when the form loads, and LoadProducts refills
' it from a name search. Both pick a query by the user type shown on frmMain and limit Standard
' users to the department shown there. They run the query through the shared conn, cmd and dr,
' then call ViewDeco to stripe the rows. The public adding, updating and printing flags are set so
' that only one is True before the modal dialog opens.
Imports MySql.Data.MySqlClient

Public Class frmProduct
    ''' <summary>
    ''' Mode flags, public so other forms can read them. Every toolbar handler that opens
    ''' frmAddUpdateProduct sets all three, with exactly one True.
    ''' </summary>
    Public adding As Boolean
    Public updating As Boolean
    Public printing As Boolean

    ''' <summary>
    ''' Colors the rows at odd indices (the 2nd, 4th, and so on). With 5 rows, j = 4 and c takes 1
    ''' and 3. With an empty list, j = -1 and the loop body never runs. Rows at even indices are not
    ''' touched.
    ''' </summary>
    Sub ViewDeco()

        Dim j As Integer = ListView1.Items.Count - 1

        For c As Integer = 1 To j Step 2

            ' Makes the subitems follow the row's style, so the BackColor below fills the whole
            ' row rather than only the first column.
            ListView1.Items(c).UseItemStyleForSubItems = True
            ListView1.Items(c).BackColor = Color.LightSteelBlue

        Next

    End Sub

    ''' <summary>
    ''' Refills the list with review rows whose employee name begins with lblSearch.Text. The search
    ''' button calls it after setting that label.
    ''' </summary>
    Sub LoadProducts()

        Try

            Dim lvItem As ListViewItem

            ' Only the values "Admin" and "Standard" choose a query. For any other text, sqL keeps
            ' the value it last held.
            If frmMain.lblUserType.Text = "Admin" Then

                sqL = "SELECT reviewid, remployeeid, reviewempname,rdepartment, reviewdate, reviewphase, accomplishes_expected_workload, performs_duties_responsibilities, achievement_departmnt_goals, provides_high_quality_products, resourceful_innovative, makes_timely_job_decisions, organises_work_appropriately, identifies_utilizes_resources, self_directed, demonstrates_flexibility, accept_responsibility, demonstrates_continuous_learning, communicates_clearly, receives_provide_contructive_feedback, uses_appropriate_channels_communication, actively_participate_contributes, builds_cooperative_working_relationship, promotes_and_support_diversity,arrives_on_time, follow_process_requesting_annual_leave, reviewusername FROM review WHERE reviewempname LIKE @search ORDER BY reviewempname"

            ElseIf frmMain.lblUserType.Text = "Standard" Then

                ' Same columns as the Admin query, plus a filter that limits Standard users to the
                ' department shown on frmMain.
                sqL = "SELECT reviewid, remployeeid, reviewempname,rdepartment, reviewdate, reviewphase, accomplishes_expected_workload, performs_duties_responsibilities, achievement_departmnt_goals, provides_high_quality_products, resourceful_innovative, makes_timely_job_decisions, organises_work_appropriately, identifies_utilizes_resources, self_directed, demonstrates_flexibility, accept_responsibility, demonstrates_continuous_learning, communicates_clearly, receives_provide_contructive_feedback, uses_appropriate_channels_communication, actively_participate_contributes, builds_cooperative_working_relationship, promotes_and_support_diversity,arrives_on_time, follow_process_requesting_annual_leave, reviewusername FROM review WHERE reviewempname LIKE @search AND rdepartment = @department ORDER BY reviewempname"

            End If

            ConnDB()

            cmd = New MySqlCommand(sqL, conn)
            ' The appended % turns LIKE into a prefix match: a search of "Jo" becomes "Jo%" and
            ' matches "John" and "Joan". The text goes in as a parameter rather than being spliced
            ' into the SQL.
            cmd.Parameters.AddWithValue("@search", lblSearch.Text & "%")
            cmd.Parameters.AddWithValue("@department", frmMain.lblDepart.Text)
            dr = cmd.ExecuteReader

            ' The list is cleared only after the query has run, so a failure before this point
            ' leaves the previous rows in place.
            ListView1.Items.Clear()

            Do While dr.Read

                ' reviewid becomes the item text, and the other 26 columns follow as subitems in
                ' SELECT order. Subitem n therefore holds the n-th column after reviewid, so any
                ' column change here must match the SELECT.
                lvItem = New ListViewItem(dr("reviewid").ToString)
                lvItem.SubItems.Add(dr("remployeeid"))
                lvItem.SubItems.Add(dr("reviewempname"))
                lvItem.SubItems.Add(dr("rdepartment"))
                lvItem.SubItems.Add(dr("reviewdate"))
                lvItem.SubItems.Add(dr("reviewphase"))
                lvItem.SubItems.Add(dr("accomplishes_expected_workload"))
                lvItem.SubItems.Add(dr("performs_duties_responsibilities"))
                lvItem.SubItems.Add(dr("achievement_departmnt_goals"))
                lvItem.SubItems.Add(dr("provides_high_quality_products"))
                lvItem.SubItems.Add(dr("resourceful_innovative"))
                lvItem.SubItems.Add(dr("makes_timely_job_decisions"))
                lvItem.SubItems.Add(dr("organises_work_appropriately"))
                lvItem.SubItems.Add(dr("identifies_utilizes_resources"))
                lvItem.SubItems.Add(dr("self_directed"))
                lvItem.SubItems.Add(dr("demonstrates_flexibility"))
                lvItem.SubItems.Add(dr("accept_responsibility"))
                lvItem.SubItems.Add(dr("demonstrates_continuous_learning"))
                lvItem.SubItems.Add(dr("communicates_clearly"))
                lvItem.SubItems.Add(dr("receives_provide_contructive_feedback"))
                lvItem.SubItems.Add(dr("uses_appropriate_channels_communication"))
                lvItem.SubItems.Add(dr("actively_participate_contributes"))
                lvItem.SubItems.Add(dr("builds_cooperative_working_relationship"))
                lvItem.SubItems.Add(dr("promotes_and_support_diversity"))
                lvItem.SubItems.Add(dr("arrives_on_time"))
                lvItem.SubItems.Add(dr("follow_process_requesting_annual_leave"))
                lvItem.SubItems.Add(dr("reviewusername"))

                ListView1.Items.Add(lvItem)

            Loop

        Catch ex As Exception

            ' The full exception text is shown and the error is not rethrown, so the caller
            ' carries on.
            MsgBox(ex.ToString)

        Finally

            ' Runs on both success and failure, disposing the command and closing conn.
            cmd.Dispose()
            conn.close()

        End Try

        ' Sits outside the Try, so the striping runs even when loading failed.
        ViewDeco()

    End Sub

    ''' <summary>
    ''' Same load as LoadProducts but without the name filter. Admin sees every review, and Standard
    ''' sees only reviews in the department shown on frmMain.
    ''' </summary>
    Sub LoadReviews()

        Try

            Dim lvItem As ListViewItem

            If frmMain.lblUserType.Text = "Admin" Then

                sqL = "SELECT reviewid, remployeeid, reviewempname,rdepartment, reviewdate, reviewphase, accomplishes_expected_workload, performs_duties_responsibilities, achievement_departmnt_goals, provides_high_quality_products, resourceful_innovative, makes_timely_job_decisions, organises_work_appropriately, identifies_utilizes_resources, self_directed, demonstrates_flexibility, accept_responsibility, demonstrates_continuous_learning, communicates_clearly, receives_provide_contructive_feedback, uses_appropriate_channels_communication, actively_participate_contributes, builds_cooperative_working_relationship, promotes_and_support_diversity,arrives_on_time, follow_process_requesting_annual_leave, reviewusername FROM review ORDER BY reviewempname"

            ElseIf frmMain.lblUserType.Text = "Standard" Then

                sqL = "SELECT reviewid, remployeeid, reviewempname,rdepartment, reviewdate, reviewphase, accomplishes_expected_workload, performs_duties_responsibilities, achievement_departmnt_goals, provides_high_quality_products, resourceful_innovative, makes_timely_job_decisions, organises_work_appropriately, identifies_utilizes_resources, self_directed, demonstrates_flexibility, accept_responsibility, demonstrates_continuous_learning, communicates_clearly, receives_provide_contructive_feedback, uses_appropriate_channels_communication, actively_participate_contributes, builds_cooperative_working_relationship, promotes_and_support_diversity,arrives_on_time, follow_process_requesting_annual_leave, reviewusername FROM review WHERE rdepartment = @department ORDER BY reviewempname"

            End If

            ConnDB()

            cmd = New MySqlCommand(sqL, conn)
            cmd.Parameters.AddWithValue("@department", frmMain.lblDepart.Text)
            dr = cmd.ExecuteReader

            ListView1.Items.Clear()

            Do While dr.Read

                lvItem = New ListViewItem(dr("reviewid").ToString)
                lvItem.SubItems.Add(dr("remployeeid"))
                lvItem.SubItems.Add(dr("reviewempname"))
                lvItem.SubItems.Add(dr("rdepartment"))
                lvItem.SubItems.Add(dr("reviewdate"))
                lvItem.SubItems.Add(dr("reviewphase"))
                lvItem.SubItems.Add(dr("accomplishes_expected_workload"))
                lvItem.SubItems.Add(dr("performs_duties_responsibilities"))
                lvItem.SubItems.Add(dr("achievement_departmnt_goals"))
                lvItem.SubItems.Add(dr("provides_high_quality_products"))
                lvItem.SubItems.Add(dr("resourceful_innovative"))
                lvItem.SubItems.Add(dr("makes_timely_job_decisions"))
                lvItem.SubItems.Add(dr("organises_work_appropriately"))
                lvItem.SubItems.Add(dr("identifies_utilizes_resources"))
                lvItem.SubItems.Add(dr("self_directed"))
                lvItem.SubItems.Add(dr("demonstrates_flexibility"))
                lvItem.SubItems.Add(dr("accept_responsibility"))
                lvItem.SubItems.Add(dr("demonstrates_continuous_learning"))
                lvItem.SubItems.Add(dr("communicates_clearly"))
                lvItem.SubItems.Add(dr("receives_provide_contructive_feedback"))
                lvItem.SubItems.Add(dr("uses_appropriate_channels_communication"))
                lvItem.SubItems.Add(dr("actively_participate_contributes"))
                lvItem.SubItems.Add(dr("builds_cooperative_working_relationship"))
                lvItem.SubItems.Add(dr("promotes_and_support_diversity"))
                lvItem.SubItems.Add(dr("arrives_on_time"))
                lvItem.SubItems.Add(dr("follow_process_requesting_annual_leave"))
                lvItem.SubItems.Add(dr("reviewusername"))

                ListView1.Items.Add(lvItem)

            Loop

        Catch ex As Exception

            MsgBox(ex.ToString)

        Finally

            cmd.Dispose()
            conn.close()

        End Try

        ViewDeco()

    End Sub

    ''' <summary>
    ''' Maximizes the form and then loads the review list, so the list is filled fresh each time the
    ''' form opens.
    ''' </summary>
    Private Sub frmProduct_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Maximized

        LoadReviews()

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Sets add mode and opens the dialog. ShowDialog blocks this handler until the dialog closes.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

        adding = True
        updating = False
        printing = False

        frmAddUpdateProduct.ShowDialog()

    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click

        ' An empty list is rejected first. Otherwise the focused row's text, which is its
        ' reviewid, decides whether the dialog opens; a row whose text is empty does nothing.
        If ListView1.Items.Count = 0 Then

            MsgBox("Please select record to update", vbExclamation, "Update")

        Else

            Try

                ' FocusedItem is Nothing when no row has focus. The exception raised here is shown
                ' in a message, and the dialog does not open.
                If ListView1.FocusedItem.Text = "" Then

                Else

                    ' The flags are set before ShowDialog, so they stay in update mode for as long
                    ' as the dialog is open.
                    adding = False
                    printing = False
                    updating = True

                    frmAddUpdateProduct.ShowDialog()

                End If

            Catch ex As Exception

                MsgBox(ex.ToString)

            End Try

        End If

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        ' InputBox returns an empty string on Cancel, and the default shown is a single space.
        ' Cancel gives length 0, so nothing happens. Pressing OK on the untouched default gives "
        ' ", which passes the length check, trims to "" and searches "%". That lists every name,
        ' though Standard users are still limited to their department.
        Me.lblSearch.Text = InputBox("Enter Employee name :", "Review Search", " ")

        ' Both branches of the inner If are empty, so any zero-length input leaves the list
        ' unchanged.
        If lblSearch.Text.Length < 1 Then

            If lblSearch.Text = "" Then

            Else

            End If

        Else

            ' Trimming happens after the length check, so surrounding spaces are dropped from the
            ' search prefix but do not stop the search.
            lblSearch.Text = lblSearch.Text.Trim

            LoadProducts()

        End If

    End Sub


    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs)

        If ListView1.Items.Count = 0 Then

            MsgBox("Please select .", vbExclamation, "Add ")

        Else

            Try

            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Opens the dialog in print mode once the list holds at least one row. Unlike update, it does
    ''' not check which row has focus.
    ''' </summary>
    Private Sub ToolStripButton5_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton5.Click

        If ListView1.Items.Count = 0 Then

            MsgBox("Please select record to print", vbExclamation, "Print")

        Else

            printing = True
            adding = False
            updating = False

            frmAddUpdateProduct.ShowDialog()

        End If

    End Sub
End Class
