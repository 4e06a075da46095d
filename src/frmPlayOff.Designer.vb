Partial Class frmPlayOff
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPlayOff))
      Me.MainMenu1 = New System.Windows.Forms.MainMenu
      Me.ListBox1 = New System.Windows.Forms.ListBox
      Me.Label1 = New System.Windows.Forms.Label
      Me.Label2 = New System.Windows.Forms.Label
      Me.btnShow = New System.Windows.Forms.Button
      Me.btnChange = New System.Windows.Forms.Button
      Me.Panel1 = New System.Windows.Forms.Panel
      Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
      Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
      Me.Label5 = New System.Windows.Forms.Label
      Me.Label4 = New System.Windows.Forms.Label
      Me.ComboBox2 = New System.Windows.Forms.ComboBox
      Me.TextBox1 = New System.Windows.Forms.TextBox
      Me.btnCancel = New System.Windows.Forms.Button
      Me.btnOK = New System.Windows.Forms.Button
      Me.ComboBox1 = New System.Windows.Forms.ComboBox
      Me.Label3 = New System.Windows.Forms.Label
      Me.ListBox1.Location = New System.Drawing.Point(8, 8)
      Me.ListBox1.Size = New System.Drawing.Size(224, 106)
      Me.Label1.Location = New System.Drawing.Point(8, 128)
      Me.Label1.Size = New System.Drawing.Size(224, 32)
      Me.Label1.Text = "Label1"
      Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
      Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
      Me.Label2.Location = New System.Drawing.Point(8, 168)
      Me.Label2.Size = New System.Drawing.Size(224, 32)
      Me.Label2.Text = "Label2"
      Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
      Me.btnShow.Location = New System.Drawing.Point(40, 224)
      Me.btnShow.Text = "Show"
      Me.btnChange.Location = New System.Drawing.Point(128, 224)
      Me.btnChange.Text = "Change"
      Me.Panel1.Controls.Add(Me.NumericUpDown2)
      Me.Panel1.Controls.Add(Me.NumericUpDown1)
      Me.Panel1.Controls.Add(Me.Label5)
      Me.Panel1.Controls.Add(Me.Label4)
      Me.Panel1.Controls.Add(Me.ComboBox2)
      Me.Panel1.Controls.Add(Me.TextBox1)
      Me.Panel1.Controls.Add(Me.btnCancel)
      Me.Panel1.Controls.Add(Me.btnOK)
      Me.Panel1.Controls.Add(Me.ComboBox1)
      Me.Panel1.Controls.Add(Me.Label3)
      Me.Panel1.Size = New System.Drawing.Size(240, 272)
      Me.Panel1.Visible = False
      Me.NumericUpDown2.Location = New System.Drawing.Point(136, 112)
      Me.NumericUpDown2.Size = New System.Drawing.Size(40, 21)
      Me.NumericUpDown1.Location = New System.Drawing.Point(64, 112)
      Me.NumericUpDown1.Size = New System.Drawing.Size(40, 21)
      Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
      Me.Label5.Location = New System.Drawing.Point(8, 85)
      Me.Label5.Size = New System.Drawing.Size(224, 32)
      Me.Label5.Text = "Label5"
      Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
      Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
      Me.Label4.Location = New System.Drawing.Point(108, 62)
      Me.Label4.Size = New System.Drawing.Size(24, 16)
      Me.Label4.Text = "vs."
      Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
      Me.ComboBox2.Items.Add("Greece")
      Me.ComboBox2.Items.Add("Portugal")
      Me.ComboBox2.Items.Add("Russia")
      Me.ComboBox2.Items.Add("Spain")
      Me.ComboBox2.Items.Add("Bulgaria")
      Me.ComboBox2.Items.Add("Denmark")
      Me.ComboBox2.Items.Add("Italy")
      Me.ComboBox2.Items.Add("Sweden")
      Me.ComboBox2.Items.Add("Croatia")
      Me.ComboBox2.Items.Add("England")
      Me.ComboBox2.Items.Add("France")
      Me.ComboBox2.Items.Add("Switz")
      Me.ComboBox2.Items.Add("Czech R.")
      Me.ComboBox2.Items.Add("Germany")
      Me.ComboBox2.Items.Add("Latvia")
      Me.ComboBox2.Items.Add("Holland")
      Me.ComboBox2.Location = New System.Drawing.Point(136, 58)
      Me.TextBox1.Location = New System.Drawing.Point(40, 136)
      Me.TextBox1.Multiline = True
      Me.TextBox1.Size = New System.Drawing.Size(160, 88)
      Me.TextBox1.Text = "TextBox1"
      Me.TextBox1.WordWrap = False
      Me.btnCancel.Location = New System.Drawing.Point(128, 232)
      Me.btnCancel.Text = "Cancel"
      Me.btnOK.Location = New System.Drawing.Point(40, 232)
      Me.btnOK.Text = "OK"
      Me.ComboBox1.Items.Add("Greece")
      Me.ComboBox1.Items.Add("Portugal")
      Me.ComboBox1.Items.Add("Russia")
      Me.ComboBox1.Items.Add("Spain")
      Me.ComboBox1.Items.Add("Bulgaria")
      Me.ComboBox1.Items.Add("Denmark")
      Me.ComboBox1.Items.Add("Italy")
      Me.ComboBox1.Items.Add("Sweden")
      Me.ComboBox1.Items.Add("Croatia")
      Me.ComboBox1.Items.Add("England")
      Me.ComboBox1.Items.Add("France")
      Me.ComboBox1.Items.Add("Switz")
      Me.ComboBox1.Items.Add("Czech R.")
      Me.ComboBox1.Items.Add("Germany")
      Me.ComboBox1.Items.Add("Latvia")
      Me.ComboBox1.Items.Add("Holland")
      Me.ComboBox1.Location = New System.Drawing.Point(8, 58)
      Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
      Me.Label3.Location = New System.Drawing.Point(8, 16)
      Me.Label3.Size = New System.Drawing.Size(224, 40)
      Me.Label3.Text = "Label3"
      Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
      Me.Controls.Add(Me.Panel1)
      Me.Controls.Add(Me.btnChange)
      Me.Controls.Add(Me.btnShow)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.ListBox1)
      Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Menu = Me.MainMenu1
      Me.Text = "Euro2004 Play-Off"

    End Sub

End Class
