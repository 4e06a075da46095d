Partial Class frmGroups
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then frmSt.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents pbGrA As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pbGrB As System.Windows.Forms.PictureBox
    Friend WithEvents pbGrC As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pbGrD As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Team As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGroups))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.pbGrA = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList
        Me.pbGrB = New System.Windows.Forms.PictureBox
        Me.pbGrC = New System.Windows.Forms.PictureBox
        Me.pbGrD = New System.Windows.Forms.PictureBox
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Team = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnChange = New System.Windows.Forms.Button
        Me.btnShow = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ImageList2 = New System.Windows.Forms.ImageList
        Me.PictureBox1.Size = New System.Drawing.Size(240, 272)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbGrA.Location = New System.Drawing.Point(8, 32)
        Me.pbGrA.Size = New System.Drawing.Size(104, 100)
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.ImageList1.ImageSize = New System.Drawing.Size(104, 100)
        Me.pbGrB.Location = New System.Drawing.Point(8, 136)
        Me.pbGrB.Size = New System.Drawing.Size(104, 100)
        Me.pbGrC.Location = New System.Drawing.Point(128, 32)
        Me.pbGrC.Size = New System.Drawing.Size(104, 100)
        Me.pbGrD.Location = New System.Drawing.Point(128, 136)
        Me.pbGrD.Size = New System.Drawing.Size(104, 100)
        Me.ListView1.Columns.Add(Me.Team)
        Me.ListView1.Columns.Add(Me.ColumnHeader1)
        Me.ListView1.Columns.Add(Me.ColumnHeader2)
        Me.ListView1.Columns.Add(Me.ColumnHeader3)
        Me.ListView1.Columns.Add(Me.ColumnHeader4)
        Me.ListView1.Columns.Add(Me.ColumnHeader5)
        Me.ListView1.Columns.Add(Me.ColumnHeader6)
        Me.ListView1.Location = New System.Drawing.Point(8, 130)
        Me.ListView1.Size = New System.Drawing.Size(224, 96)
        Me.ListView1.SmallImageList = Me.ImageList2
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        Me.Team.Text = "Team"
        Me.Team.Width = 85
        Me.ColumnHeader1.Text = "Pld"
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader1.Width = 30
        Me.ColumnHeader2.Text = "W"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 25
        Me.ColumnHeader3.Text = "D"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 23
        Me.ColumnHeader4.Text = "L"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 23
        Me.ColumnHeader5.Text = "G"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 30
        Me.ColumnHeader6.Text = "Pts"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 30
        Me.ListBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ListBox1.Location = New System.Drawing.Point(8, 8)
        Me.ListBox1.Size = New System.Drawing.Size(224, 93)
        Me.ListBox1.Visible = False
        Me.Button1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(80, 232)
        Me.Button1.Size = New System.Drawing.Size(80, 20)
        Me.Button1.Text = "Groups list"
        Me.Button1.Visible = False
        Me.ListBox2.Size = New System.Drawing.Size(240, 275)
        Me.ListBox2.Visible = False
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(80, 32)
        Me.Label1.Text = "Label1"
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(80, 56)
        Me.Label2.Text = "Label2"
        Me.NumericUpDown1.Location = New System.Drawing.Point(168, 30)
        Me.NumericUpDown1.Size = New System.Drawing.Size(24, 20)
        Me.NumericUpDown2.Location = New System.Drawing.Point(168, 54)
        Me.NumericUpDown2.Size = New System.Drawing.Size(24, 20)
        Me.TextBox1.Location = New System.Drawing.Point(8, 96)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Size = New System.Drawing.Size(224, 120)
        Me.TextBox1.Text = ""
        Me.TextBox1.WordWrap = False
        Me.btnOK.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Location = New System.Drawing.Point(64, 224)
        Me.btnOK.Size = New System.Drawing.Size(56, 20)
        Me.btnOK.Text = "OK"
        Me.btnOK.Visible = False
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Location = New System.Drawing.Point(128, 224)
        Me.btnCancel.Size = New System.Drawing.Size(56, 20)
        Me.btnCancel.Text = "Cancel"
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(8, 77)
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.Text = "Comments:"
        Me.btnChange.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnChange.Location = New System.Drawing.Point(8, 104)
        Me.btnChange.Text = "Change"
        Me.btnChange.Visible = False
        Me.btnShow.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnShow.Location = New System.Drawing.Point(88, 104)
        Me.btnShow.Text = "Show"
        Me.btnShow.Visible = False
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(5, 5)
        Me.Label4.Size = New System.Drawing.Size(229, 20)
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label4.Visible = False
        Me.Label5.Location = New System.Drawing.Point(144, 32)
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label6.Location = New System.Drawing.Point(144, 56)
        Me.Label6.Size = New System.Drawing.Size(48, 20)
        Me.PictureBox2.Location = New System.Drawing.Point(54, 33)
        Me.PictureBox2.Size = New System.Drawing.Size(20, 12)
        Me.PictureBox3.Location = New System.Drawing.Point(54, 57)
        Me.PictureBox3.Size = New System.Drawing.Size(20, 12)
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource16"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource17"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource18"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource19"), System.Drawing.Image))
        Me.ImageList2.ImageSize = New System.Drawing.Size(20, 12)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.NumericUpDown2)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.pbGrD)
        Me.Controls.Add(Me.pbGrC)
        Me.Controls.Add(Me.pbGrB)
        Me.Controls.Add(Me.pbGrA)
        Me.Controls.Add(Me.PictureBox1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Euro2004 Groups"
    End Sub

End Class
