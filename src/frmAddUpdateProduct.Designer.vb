<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddUpdateProduct
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEmpID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEmpName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDepartment = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPhase = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Employee ID"
        '
        'txtEmpID
        '
        Me.txtEmpID.Location = New System.Drawing.Point(130, 12)
        Me.txtEmpID.Size = New System.Drawing.Size(250, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Text = "Employee Name"
        '
        'txtEmpName
        '
        Me.txtEmpName.Location = New System.Drawing.Point(130, 40)
        Me.txtEmpName.Size = New System.Drawing.Size(250, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 71)
        Me.Label3.Text = "Department"
        '
        'txtDepartment
        '
        Me.txtDepartment.Location = New System.Drawing.Point(130, 68)
        Me.txtDepartment.Size = New System.Drawing.Size(250, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 99)
        Me.Label4.Text = "Review Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(130, 96)
        Me.dtpDate.Size = New System.Drawing.Size(250, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 127)
        Me.Label5.Text = "Review Phase"
        '
        'txtPhase
        '
        Me.txtPhase.Location = New System.Drawing.Point(130, 124)
        Me.txtPhase.Size = New System.Drawing.Size(250, 20)
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(12, 440)
        Me.btnSave.Size = New System.Drawing.Size(80, 28)
        Me.btnSave.Text = "&Save"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(12, 440)
        Me.btnPrint.Size = New System.Drawing.Size(80, 28)
        Me.btnPrint.Text = "&Print"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(100, 440)
        Me.btnClose.Size = New System.Drawing.Size(80, 28)
        Me.btnClose.Text = "&Close"
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        '
        'frmAddUpdateProduct
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(860, 480)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEmpID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEmpName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDepartment)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPhase)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmAddUpdateProduct"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Review"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtEmpID As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtEmpName As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtDepartment As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents dtpDate As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents txtPhase As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnPrint As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
End Class
