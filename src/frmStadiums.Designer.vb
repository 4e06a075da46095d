<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStadiums
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then frmSt.Dispose()
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents lbOpen As System.Windows.Forms.Label
    Friend WithEvents lbCapacity As System.Windows.Forms.Label
    Friend WithEvents lbOwner As System.Windows.Forms.Label
    Friend WithEvents lbCity As System.Windows.Forms.Label
    Friend WithEvents lbOpen_static As System.Windows.Forms.Label
    Friend WithEvents lbCapacity_static As System.Windows.Forms.Label
    Friend WithEvents lbOwner_static As System.Windows.Forms.Label
    Friend WithEvents lbCity_static As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStadiums))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.lbOpen = New System.Windows.Forms.Label
        Me.lbCapacity = New System.Windows.Forms.Label
        Me.lbOwner = New System.Windows.Forms.Label
        Me.lbCity = New System.Windows.Forms.Label
        Me.lbOpen_static = New System.Windows.Forms.Label
        Me.lbCapacity_static = New System.Windows.Forms.Label
        Me.lbOwner_static = New System.Windows.Forms.Label
        Me.lbCity_static = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ImageList1 = New System.Windows.Forms.ImageList
        Me.TextBox1 = New System.Windows.Forms.TextBox
        '
        'PictureBox1
        '
        Me.PictureBox1.Size = New System.Drawing.Size(240, 272)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ListBox1.Location = New System.Drawing.Point(4, 16)
        Me.ListBox1.Size = New System.Drawing.Size(108, 158)
        '
        'PictureBox2
        '
        Me.PictureBox2.Size = New System.Drawing.Size(120, 96)
        '
        'lbOpen
        '
        Me.lbOpen.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lbOpen.Location = New System.Drawing.Point(47, 143)
        Me.lbOpen.Size = New System.Drawing.Size(56, 16)
        Me.lbOpen.Text = "Label4"
        '
        'lbCapacity
        '
        Me.lbCapacity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lbCapacity.Location = New System.Drawing.Point(64, 127)
        Me.lbCapacity.Size = New System.Drawing.Size(56, 16)
        Me.lbCapacity.Text = "Label3"
        '
        'lbOwner
        '
        Me.lbOwner.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lbOwner.Location = New System.Drawing.Point(55, 111)
        Me.lbOwner.Size = New System.Drawing.Size(56, 16)
        Me.lbOwner.Text = "Label2"
        '
        'lbCity
        '
        Me.lbCity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lbCity.Location = New System.Drawing.Point(50, 95)
        Me.lbCity.Size = New System.Drawing.Size(56, 16)
        Me.lbCity.Text = "Label1"
        '
        'lbOpen_static
        '
        Me.lbOpen_static.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbOpen_static.Location = New System.Drawing.Point(0, 143)
        Me.lbOpen_static.Size = New System.Drawing.Size(48, 16)
        Me.lbOpen_static.Text = "Open:"
        '
        'lbCapacity_static
        '
        Me.lbCapacity_static.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbCapacity_static.Location = New System.Drawing.Point(0, 127)
        Me.lbCapacity_static.Size = New System.Drawing.Size(64, 16)
        Me.lbCapacity_static.Text = "Capacity:"
        '
        'lbOwner_static
        '
        Me.lbOwner_static.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbOwner_static.Location = New System.Drawing.Point(0, 111)
        Me.lbOwner_static.Size = New System.Drawing.Size(56, 16)
        Me.lbOwner_static.Text = "Owner:"
        '
        'lbCity_static
        '
        Me.lbCity_static.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbCity_static.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbCity_static.Location = New System.Drawing.Point(0, 95)
        Me.lbCity_static.Size = New System.Drawing.Size(40, 16)
        Me.lbCity_static.Text = "City:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.lbCapacity_static)
        Me.Panel1.Controls.Add(Me.lbOpen_static)
        Me.Panel1.Controls.Add(Me.lbCity_static)
        Me.Panel1.Controls.Add(Me.lbOwner_static)
        Me.Panel1.Controls.Add(Me.lbCity)
        Me.Panel1.Controls.Add(Me.lbOwner)
        Me.Panel1.Controls.Add(Me.lbCapacity)
        Me.Panel1.Controls.Add(Me.lbOpen)
        Me.Panel1.Location = New System.Drawing.Point(116, 16)
        Me.Panel1.Size = New System.Drawing.Size(120, 158)
        '
        'ImageList1
        '
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.ImageList1.ImageSize = New System.Drawing.Size(120, 96)
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox1.Location = New System.Drawing.Point(4, 184)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(236, 72)
        Me.TextBox1.Text = ""
        Me.TextBox1.WordWrap = False
        '
        'frmStadiums
        '
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Euro 2004 - Stadiums"

    End Sub

End Class
