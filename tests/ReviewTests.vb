Imports MySql.Data.MySqlClient

''' <summary>
''' The jobs of the Reviews screen, run on the briterel database (db/briterel.sql) under a display.
''' Each test runs on a thread of its own, with that thread's default forms.
''' </summary>
Public Class ReviewTests

    ''' <summary>Runs the test's steps on a new UI thread and passes on its failure; a window that
    ''' waits for an answer no step gives fails the test after a minute.</summary>
    Private Shared Sub Run(steps As Action(Of BRITEREL.My.MyProject.MyForms))

        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              steps(BRITEREL.My.MyProject.Forms)
                                          Catch ex As Exception
                                              failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                          End Try
                                      End Sub)
        ' Windows Forms and its modal dialogs need a single-threaded apartment.
        t.SetApartmentState(Threading.ApartmentState.STA)
        ' A background thread cannot keep the test process alive after the timeout gives up on it.
        t.IsBackground = True
        t.Start()
        If Not t.Join(60000) Then Throw New TimeoutException("A window was left waiting for an answer.")
        If failure IsNot Nothing Then failure.Throw()

    End Sub

    ''' <summary>Hands the next modal window (a dialog or a MsgBox) to answer once it is shown.</summary>
    Shared Sub WhenShown(answer As Action(Of Form))

        ' A Windows Forms timer ticks on the thread that created it. ShowDialog and MsgBox keep
        ' pumping messages, so the tick fires while the modal window is open.
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   ' The timer stops first, so the answer runs once even if it
                                   ' opens another modal window that pumps messages.
                                   timer.Stop()
                                   ' The most recently opened form is taken to be the modal window
                                   ' to answer.
                                   answer(Application.OpenForms(Application.OpenForms.Count - 1))
                               End Sub
        timer.Start()

    End Sub

    Shared Sub Sql(text As String, ParamArray values() As Object)

        ConnDB()
        cmd = New MySqlCommand(text, conn)
        For i As Integer = 0 To values.Length - 1 : cmd.Parameters.AddWithValue("@p" & i, values(i)) : Next
        cmd.ExecuteNonQuery()
        conn.Close()

    End Sub

    ''' <summary>
    ''' Returns each row's SubItems(2), which the tests compare with employee names.
    ''' </summary>
    Shared Function Names(view As ListView) As String()

        Return view.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray

    End Function

    ''' <summary>Three reviews in two test departments, signed in as a Standard user of Test Sales.</summary>
    Private Shared Sub Reviews(forms As BRITEREL.My.MyProject.MyForms)

        ' Deleting every "Test " department row first means each run starts from the same three
        ' reviews.
        Sql("DELETE FROM review WHERE rdepartment LIKE @p0", "Test %")
        For Each r In {"Joan Test|Test Sales", "Abe Test|Test Sales", "John Test|Test Finance"}
            ' @p5 appears 20 times, so every question is rated 3, and @p6 is the capturer. The
            ' NULL and the 26 parameters fill the table's 27 columns in order.
            Sql("INSERT INTO review VALUES (NULL, @p0, @p1, @p2, @p3, @p4" & String.Concat(Enumerable.Repeat(", @p5", 20)) & ", @p6)", "T1", r.Split("|"c)(0), r.Split("|"c)(1), New Date(2026, 1, 2), "Annual", 3, "tester")
        Next
        ' The labels are set directly, so the sign-in dialog is skipped.
        forms.frmMain.lblUser.Text = "tester"
        forms.frmMain.lblUserType.Text = "Standard"
        forms.frmMain.lblDepart.Text = "Test Sales"

    End Sub

    <Fact>
    Sub SignInKeepsUserTypeDepartmentAndName()

        ' REPLACE lets the test run again without a duplicate-key failure.
        Sql("REPLACE INTO users VALUES (@p0, @p1, @p2, @p3)", "tester", "Secret1", "Standard", "Test Sales")
        Run(Sub(forms)
                ' Registered before Show, because frmMain's Load opens the sign-in dialog modally
                ' and only the timer can answer it.
                WhenShown(Sub(login)
                              forms.frmLogin.txtUsername.Text = "tester"
                              forms.frmLogin.txtPassword.Text = "Secret1"
                              forms.frmLogin.btnOK.PerformClick()
                          End Sub)
                forms.frmMain.Show()
                Assert.Equal({"tester", "Standard", "Test Sales"}, {forms.frmMain.lblUser.Text, forms.frmMain.lblUserType.Text, forms.frmMain.lblDepart.Text})
            End Sub)

    End Sub

    <Fact>
    Sub SignInRefusesEmptyFieldAndWrongPassword()

        Sql("REPLACE INTO users VALUES (@p0, @p1, @p2, @p3)", "tester", "Secret1", "Standard", "Test Sales")
        Run(Sub(forms)
                ' Show, not ShowDialog, so each PerformClick returns straight to the test.
                forms.frmLogin.Show()
                ' The first password is empty, and the second differs from the stored one only in
                ' letter case.
                For Each password In {"", "secret1"}
                    Dim refusal As String = Nothing
                    forms.frmLogin.txtUsername.Text = "tester"
                    forms.frmLogin.txtPassword.Text = password
                    WhenShown(Sub(box)
                                  refusal = box.Text
                                  box.Close()
                              End Sub)
                    forms.frmLogin.btnOK.PerformClick()
                    Assert.Equal("Sign in", refusal)
                    Assert.NotEqual(DialogResult.OK, forms.frmLogin.DialogResult)
                    ' The fresh thread's frmMain starts with an empty label, and a refused sign-in
                    ' leaves it that way.
                    Assert.Equal("", forms.frmMain.lblUserType.Text)
                Next
            End Sub)

    End Sub

    <Fact>
    Sub ListShowsAdminAllAndStandardItsDepartmentShaded()

        Run(Sub(forms)
                Reviews(forms)
                forms.frmProduct.Show()
                Dim view = forms.frmProduct.ListView1
                ' A Standard user sees only the two rows of its own department, in name order.
                Assert.Equal({"Abe Test", "Joan Test"}, Names(view))
                ' 27 sub-items: the id, the five fields, the 20 ratings and the capturer.
                Assert.Equal(27, view.Items(0).SubItems.Count)
                Assert.Equal(Color.LightSteelBlue, view.Items(1).BackColor)
                Assert.NotEqual(Color.LightSteelBlue, view.Items(0).BackColor)
                forms.frmMain.lblUserType.Text = "Admin"
                forms.frmProduct.LoadReviews()
                ' Rows outside the test departments may exist, so only the test rows are compared.
                Assert.Equal({"Abe Test", "Joan Test", "John Test"}, Names(view).Where(Function(n) n.EndsWith(" Test")))
            End Sub)

    End Sub

    <Fact>
    Sub SearchListsNamePrefixBlankListsAllCancelKeeps()

        Run(Sub(forms)
                Reviews(forms)
                forms.frmProduct.Show()
                Dim view = forms.frmProduct.ListView1
                ' Each entry is search text, the button to press, and the names expected. A name
                ' prefix narrows the list, Cancel keeps the previous result, and blank text lists
                ' the department again.
                For Each search In {"Jo|OK|Joan Test", "|Cancel|Joan Test", " |OK|Abe Test,Joan Test"}
                    Dim parts = search.Split("|"c)
                    WhenShown(Sub(box)
                                  ' Fills the input box's single text box and presses the button
                                  ' with the given caption.
                                  box.Controls.OfType(Of TextBox).Single.Text = parts(0)
                                  box.Controls.OfType(Of Button).Single(Function(b) b.Text = parts(1)).PerformClick()
                              End Sub)
                    forms.frmProduct.ToolStripButton2.PerformClick()
                    Assert.Equal(parts(2).Split(","c), Names(view))
                Next
            End Sub)

    End Sub

    <Fact>
    Sub NewRefusesEmptyFieldThenSavesReviewWithCapturer()

        Run(Sub(forms)
                Reviews(forms)
                forms.frmProduct.Show()
                ' frmProduct shows this same default instance, so the test works through d.
                Dim d = forms.frmAddUpdateProduct
                Dim refusal As String = Nothing
                WhenShown(Sub(dialog)
                              d.txtEmpID.Text = "T9"
                              d.txtEmpName.Text = "Zed Test"
                              d.txtDepartment.Text = "Test Sales"
                              d.txtPhase.Text = "Annual"
                              Dim ratings = d.Controls.OfType(Of ComboBox).ToArray
                              ' i Mod 5 gives ratings 1 to 5 repeated. The 20th box is left unset,
                              ' so the first save is refused.
                              For i As Integer = 0 To 18 : ratings(i).SelectedIndex = i Mod 5 : Next
                              WhenShown(Sub(box)
                                            refusal = box.Text
                                            box.Close()
                                        End Sub)
                              d.btnSave.PerformClick()
                              ratings(19).SelectedIndex = 4
                              ' With the 20th rating set, this save succeeds and closes the
                              ' dialog, which ends ShowDialog.
                              d.btnSave.PerformClick()
                          End Sub)
                forms.frmProduct.ToolStripButton4.PerformClick()
                Assert.Equal("New Review", refusal)
                Dim saved = forms.frmProduct.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text = "Zed Test")
                ' Skipping the id and the five fields leaves the 20 ratings, which read "12345"
                ' four times, followed by the capturer.
                Assert.Equal("12345123451234512345tester", String.Concat(saved.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(6).Select(Function(c) c.Text)))
            End Sub)

    End Sub

    <Fact>
    Sub UpdateChangesFocusedReview()

        Run(Sub(forms)
                Reviews(forms)
                forms.frmProduct.Show()
                Dim view = forms.frmProduct.ListView1
                view.Items(1).Focused = True
                Dim shown As String = Nothing
                WhenShown(Sub(dialog)
                              shown = forms.frmAddUpdateProduct.txtEmpName.Text
                              forms.frmAddUpdateProduct.txtEmpName.Text = "Joanna Test"
                              forms.frmAddUpdateProduct.btnSave.PerformClick()
                          End Sub)
                forms.frmProduct.ToolStripButton3.PerformClick()
                Assert.Equal("Joan Test", shown)
                Assert.Equal({"Abe Test", "Joanna Test"}, Names(view))
            End Sub)

    End Sub

    <Fact>
    Sub PrintDrawsFocusedReviewReadOnlyOnOnePage()

        Run(Sub(forms)
                Reviews(forms)
                forms.frmProduct.Show()
                forms.frmProduct.ListView1.Items(0).Focused = True
                Dim d = forms.frmAddUpdateProduct
                Dim pages() As Printing.PreviewPageInfo = Nothing
                WhenShown(Sub(dialog)
                              ' PreviewPrintController keeps the pages as images instead of
                              ' sending them to a printer.
                              Dim preview As New Printing.PreviewPrintController
                              d.PrintDocument1.PrintController = preview
                              d.PrintDocument1.Print()
                              pages = preview.GetPreviewPageInfo
                              ' Closing the dialog ends ToolStripButton5's ShowDialog.
                              d.Close()
                          End Sub)
                forms.frmProduct.ToolStripButton5.PerformClick()
                ' The disabled name box shows that print mode opens the review read-only.
                Assert.Equal({"Abe Test", "False"}, {d.txtEmpName.Text, d.txtEmpName.Enabled.ToString})
                Dim page As New Bitmap(Assert.Single(pages).Image)
                Dim ink As Integer = 0
                ' Checks every second pixel in both directions, a quarter of the page.
                For y As Integer = 0 To page.Height - 1 Step 2
                    For x As Integer = 0 To page.Width - 1 Step 2
                        If page.GetPixel(x, y).GetBrightness < 0.5 Then ink += 1
                    Next
                Next
                ' At least 500 dark samples shows that text was drawn. The upper limit is a fifth
                ' of the samples: an 850 x 1100 page allows at most 46750.
                Assert.InRange(ink, 500, page.Width * page.Height \ 20)
            End Sub)

    End Sub

    <Fact>
    Sub UpdateAndPrintOnEmptyListAskForRecord()

        Run(Sub(forms)
                Reviews(forms)
                ' No review belongs to this department, so the list has no focused row.
                forms.frmMain.lblDepart.Text = "Test None"
                forms.frmProduct.Show()
                For Each button In {forms.frmProduct.ToolStripButton3, forms.frmProduct.ToolStripButton5}
                    Dim message As String = Nothing
                    WhenShown(Sub(box)
                                  message = box.Text
                                  box.Close()
                              End Sub)
                    button.PerformClick()
                    ' The expected caption is the button's text without its first character.
                    Assert.Equal(button.Text.Substring(1), message)
                Next
            End Sub)

    End Sub

    <Fact>
    Sub CloseLeavesMainWindow()

        Run(Sub(forms)
                Reviews(forms)
                ' Answering the sign-in dialog with OK lets frmMain's Load finish.
                WhenShown(Sub(login) login.DialogResult = DialogResult.OK)
                forms.frmMain.Show()
                forms.frmProduct.Show()
                forms.frmProduct.ToolStripButton1.PerformClick()
                ' Closing the reviews window leaves the main window open.
                Assert.True(forms.frmMain.Visible)
                Assert.False(forms.frmProduct.Visible)
            End Sub)

    End Sub

End Class
