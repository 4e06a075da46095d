Option Strict Off
Option Explicit On

Partial Class frmTeams
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then frmSt.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Number As System.Windows.Forms.ColumnHeader
    Friend WithEvents Player As System.Windows.Forms.ColumnHeader
    Friend WithEvents Position As System.Windows.Forms.ColumnHeader
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTeams))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Number = New System.Windows.Forms.ColumnHeader
        Me.Player = New System.Windows.Forms.ColumnHeader
        Me.Position = New System.Windows.Forms.ColumnHeader
        '
        'PictureBox1
        '
        Me.PictureBox1.Size = New System.Drawing.Size(240, 272)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox3
        '
        Me.PictureBox3.Size = New System.Drawing.Size(240, 96)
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
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        Me.ImageList1.ImageSize = New System.Drawing.Size(240, 96)
        '
        'ListBox1
        '
        Me.ListBox1.Items.Add("Greece")
        Me.ListBox1.Items.Add("Portugal")
        Me.ListBox1.Items.Add("Russia")
        Me.ListBox1.Items.Add("Spain")
        Me.ListBox1.Items.Add("Bulgaria")
        Me.ListBox1.Items.Add("Denmark")
        Me.ListBox1.Items.Add("Italy")
        Me.ListBox1.Items.Add("Sweden")
        Me.ListBox1.Items.Add("Croatia")
        Me.ListBox1.Items.Add("England")
        Me.ListBox1.Items.Add("France")
        Me.ListBox1.Items.Add("Switz")
        Me.ListBox1.Items.Add("Czech R.")
        Me.ListBox1.Items.Add("Germany")
        Me.ListBox1.Items.Add("Latvia")
        Me.ListBox1.Items.Add("Holland")
        Me.ListBox1.Location = New System.Drawing.Point(8, 112)
        Me.ListBox1.Size = New System.Drawing.Size(75, 145)
        '
        'ListView1
        '
        Me.ListView1.Columns.Add(Me.Number)
        Me.ListView1.Columns.Add(Me.Player)
        Me.ListView1.Columns.Add(Me.Position)
        Me.ListView1.Location = New System.Drawing.Point(88, 112)
        Me.ListView1.Size = New System.Drawing.Size(147, 141)
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Number
        '
        Me.Number.Text = "N"
        Me.Number.Width = 20
        '
        'Player
        '
        Me.Player.Text = "Player"
        Me.Player.Width = 160
        '
        'Position
        '
        Me.Position.Text = "Pos"
        Me.Position.Width = 35
        '
        'frmTeams
        '
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Euro2004 Teams"

    End Sub

#End Region

End Class
