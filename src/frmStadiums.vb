''' <summary>
''' Shows the details of a stadium picked from a list box. Stadium data and the header picture come
''' from the Form1 instance held in frmSt, while the stadium photo comes from this form's own
''' ImageList1. On each selection the handler first calls frmSt.Stadium_load, then copies one row of
''' frmSt.Stadiums into four labels and fills TextBox1 with a fixed match schedule for that stadium.
''' The list box position is the one key shared by the Stadiums row, the photo index and the
''' schedule branch.
''' </summary>
Public Class frmStadiums
    ''' <summary>
    ''' The field initializer gives each frmStadiums its own Form1 instance; only its ImageList1,
    ''' Stadium_load and Stadiums are used here.
    ''' </summary>
    Public frmSt As New Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmStadiums_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Uses index 1 of Form1's image list, so that list needs at least two images.
        PictureBox1.Image = frmSt.ImageList1.Images(1)
        ListBox1.BackColor = Color.LightGray
        ' Focus goes to the list so the arrow keys change the selection straight away.
        ListBox1.Focus()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Runs on every selection change, before any row of Stadiums is read, and passes the list
        ' box on as the sender.
        Call frmSt.Stadium_load(sender)

        Dim stadium As Integer = ListBox1.SelectedIndex
        ' Columns 1 to 4 of the selected row feed the four labels; column 0 is never read here.
        lbCity.Text = frmSt.Stadiums(stadium, 1)
        lbOwner.Text = frmSt.Stadiums(stadium, 2)
        lbCapacity.Text = frmSt.Stadiums(stadium, 3)
        lbOpen.Text = frmSt.Stadiums(stadium, 4)
        ' The same index picks the photo, so the item order in ListBox1, the rows of Stadiums and
        ' the images in ImageList1 must line up.
        PictureBox2.Image = ImageList1.Images(stadium)
        ' Only indices 0 to 9 have a schedule, and any other index leaves the previous text in
        ' place. For example, index 3 gives three group games, one quarter-final and the final,
        ' each under its own heading.
        If stadium = 0 Then TextBox1.Text = "Group Stage:" & ControlChars.CrLf & "15/06(17:00) Czech Republic vs. Latvia" & ControlChars.CrLf & "19/06(19:45) Netherlands vs. Czech Republic"
        If stadium = 1 Then TextBox1.Text = "Group Stage:" & ControlChars.CrLf & "17/06(17:00) England vs. Switzerland" & Chr(9) & ControlChars.CrLf & "21/06(19:45) Switzerland vs. France"
        If stadium = 2 Then TextBox1.Text = "Group Stage:" & ControlChars.CrLf & "14/06(17:00) Denmark vs. Italy" & ControlChars.CrLf & "22/06(19:45) Italy vs. Bulgaria"
        If stadium = 3 Then TextBox1.Text = "Group Stage:" & ControlChars.CrLf & "13/06(19:45) France vs. England" & ControlChars.CrLf & "16/06(19:45) Russia vs. Portugal" & ControlChars.CrLf & "21/06(19:45) Croatia vs. England" & ControlChars.CrLf & "Quarter-finals:" & ControlChars.CrLf & "24/06(19:45) Winner A vs. Runner-up B" & ControlChars.CrLf & "Final:" & ControlChars.CrLf & "04/07(19:45) Winner Match 29 vs. Winner Match 30"
        If stadium = 4 Then TextBox1.Text = "Group Stage:" & ControlChars.CrLf & "14/06(19:45) Sweden vs. Bulgaria" & ControlChars.CrLf & "20/06(19:45) Spain vs. Portugal" & ControlChars.CrLf & "23/06(19:45) Germany vs. Czech Republic" & ControlChars.CrLf & "Quarter-finals:" & ControlChars.CrLf & "25/06(19:45) Winner B vs. Runner-up A" & ControlChars.CrLf & "Semi-finals:" & ControlChars.CrLf & "30/06(19:45) Winner Match 25 vs. Winner Match 27"
        If stadium = 5 Then TextBox1.Text = "Group Stage:" & ControlChars.CrLf & "18/06(17:00) Bulgaria vs. Denmark" & ControlChars.CrLf & "23/06(19:45) Netherlands vs. Latvia"
        If stadium = 6 Then TextBox1.Text = "Group Stage:" & ControlChars.CrLf & "12/06(19:45) Spain vs. Russia" & ControlChars.CrLf & "20/06(19:45) Russia vs. Greece" & ControlChars.CrLf & "Quarter-finals:" & ControlChars.CrLf & "26/06(19:45) Winner C vs. Runner-up D"
        If stadium = 7 Then TextBox1.Text = "Group Stage:" & ControlChars.CrLf & "13/06(17:00) Switzerland vs. Croatia" & ControlChars.CrLf & "17/06(19:45) Croatia vs. France"
        If stadium = 8 Then TextBox1.Text = "Group Stage:" & ControlChars.CrLf & "16/06(17:00) Greece vs. Spain" & ControlChars.CrLf & "19/06(17:00) Latvia vs. Germany" & ControlChars.CrLf & "22/06(19:45) Denmark vs. Sweden"
        If stadium = 9 Then TextBox1.Text = "Group Stage:" & ControlChars.CrLf & "12/06(17:00) Portugal vs. Greece" & ControlChars.CrLf & "15/06(19:45) Germany vs. Netherlands" & ControlChars.CrLf & "18/06(19:45) Italy vs. Sweden" & ControlChars.CrLf & "Quarter-finals:" & ControlChars.CrLf & "27/06(19:45) Winner D vs. Runner-up C" & ControlChars.CrLf & "Semi-finals:" & ControlChars.CrLf & "01/07(19:45) Winner Match 26 vs. Winner Match 28"
    End Sub
End Class
