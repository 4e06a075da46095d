' Serves as the application's main window. Main starts the message loop with a new Form1, and its
' buttons and menu items each open a child form modally, then dispose of it once it closes. The
' stadium button first fills the shared Stadiums table, then copies the first column into the
' stadium form's list before showing it. Closing the window or choosing the exit menu item ends
' the application.
Option Strict On
Option Explicit On 

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point: Application.Run shows the form and keeps processing messages until the form
    ''' closes or Application.Exit is called.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Holds ten rows by five columns, because VB bounds are inclusive (0 to 9 and 0 to 4). Each
    ''' row is one stadium, column 0 is the name shown in the list, and every value is kept as text.
    ''' </summary>
    Public Stadiums(9, 4) As String

    ''' <summary>
    ''' Overwrites every cell with fixed values, so calling it again on each button click leaves the
    ''' same table.
    ''' </summary>
    Sub Stadium_load(ByVal sender As Object)
        Stadiums(0, 0) = "Municipal de Aveiro"
        Stadiums(0, 1) = "Aveiro"
        Stadiums(0, 2) = "M.Council"
        Stadiums(0, 3) = "30,000"
        Stadiums(0, 4) = "15.11.03"
        Stadiums(1, 0) = "Cidade de Coimbra"
        Stadiums(1, 1) = "Coimbra"
        Stadiums(1, 2) = "M.Council"
        Stadiums(1, 3) = "30,000"
        Stadiums(1, 4) = "27.09.03"
        Stadiums(2, 0) = "Afonso D. Henriques"
        Stadiums(2, 1) = "Guimarres"
        Stadiums(2, 2) = "SC Vitуria"
        Stadiums(2, 3) = "30,000"
        Stadiums(2, 4) = "25.07.03"
        Stadiums(3, 0) = "Alvalade"
        Stadiums(3, 1) = "Lisbon"
        Stadiums(3, 2) = "Sporting"
        Stadiums(3, 3) = "52,000"
        Stadiums(3, 4) = "06.08.03"
        Stadiums(4, 0) = "Luz"
        Stadiums(4, 1) = "Lisbon"
        Stadiums(4, 2) = "FC Benfica"
        Stadiums(4, 3) = "65,000"
        Stadiums(4, 4) = "25.10.03"
        Stadiums(5, 0) = "Municipal de Braga"
        Stadiums(5, 1) = "Braga"
        Stadiums(5, 2) = "M.Council"
        Stadiums(5, 3) = "30,000"
        Stadiums(5, 4) = "30.12.03"
        Stadiums(6, 0) = "Algarve"
        Stadiums(6, 1) = "Faro"
        Stadiums(6, 2) = "M.Council"
        Stadiums(6, 3) = "30,000"
        Stadiums(6, 4) = "23.11.03"
        Stadiums(7, 0) = "Magalhres Pessoa"
        Stadiums(7, 1) = "Leiria"
        Stadiums(7, 2) = "M.Council"
        Stadiums(7, 3) = "30,000"
        Stadiums(7, 4) = "19.11.03"
        Stadiums(8, 0) = "Bessa"
        Stadiums(8, 1) = "Porto"
        Stadiums(8, 2) = "Boavista"
        Stadiums(8, 3) = "30,000"
        Stadiums(8, 4) = "30.12.03"
        Stadiums(9, 0) = "Dragao"
        Stadiums(9, 1) = "Porto"
        Stadiums(9, 2) = "FC Porto"
        Stadiums(9, 3) = "52,000"
        Stadiums(9, 4) = "16.11.03"
    End Sub

    Private Sub btnStadiums_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStadiums.Click
        Dim frmSt As New frmStadiums
        Dim i As Integer

        Stadium_load(sender)
        frmSt.ListBox1.Items.Clear()
        ' UBound with no dimension argument gives the first dimension's upper bound, which is 9
        ' here, so the loop adds ten names, one per row.
        For i = 0 To UBound(Stadiums)
            frmSt.ListBox1.Items.Add(Stadiums(i, 0))
        Next i

        ' Selecting index 0 is valid only because the loop has just added items; on an empty list
        ' this assignment would throw.
        frmSt.ListBox1.SelectedIndex = 0
        ' ShowDialog blocks until the dialog closes, and a modally shown form is not disposed when
        ' it closes, hence the explicit Dispose that follows.
        frmSt.ShowDialog()
        frmSt.Dispose()
        i = 0
    End Sub


    ''' <summary>
    ''' Ends the whole application when the main window closes, not just this form.
    ''' </summary>
    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Application.Exit()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Needs the image list to hold at least one image; index 0 on an empty list throws.
        PictureBox1.Image = ImageList1.Images.Item(0)
    End Sub

    Private Sub btnGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroups.Click
        Dim frmGr As New frmGroups
        frmGr.ShowDialog()
        frmGr.Dispose()
    End Sub

    Private Sub btnTeams_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeams.Click
        Dim frmTm As New frmTeams
        frmTm.ShowDialog()
        frmTm.Dispose()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim frmAb As New frmAbout
        frmAb.ShowDialog()
        frmAb.Dispose()

    End Sub

    Private Sub btnPlayOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayOff.Click
        Dim frmPl As New frmPlayOff
        frmPl.ShowDialog()
        frmPl.Dispose()
    End Sub
End Class
