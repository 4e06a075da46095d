' Shows one team's details from an XML file: on load the file is read into a DataSet, and each
' list box selection refills a three-column list view from the matching row of the DataSet's
' second table. The selected index is used as the image index and as the row index, so list order
' must match both. loadXMLData must run before the first selection, and a missing file or bad XML
' only shows a message.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Xml

Public Class frmTeams
    Public frmSt As New Form1
    Dim lvi As ListViewItem
    Dim lvi_sub As ListViewItem.ListViewSubItem
    Public Const xml_teams = "\program files\euro2004\teams.xml"
    Public ds_xml_file As DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub loadXMLData()
        ds_xml_file = New DataSet

        Try
            'Stream to teams.xml
            Dim fs_stream_file As New FileStream(xml_teams, FileMode.Open)
            Dim xtr_xml_file As New XmlTextReader(fs_stream_file)
            ' With no resolver, external references in the XML are not fetched.
            xtr_xml_file.XmlResolver = Nothing

            'Read the xml content into ds_xml_file
            ds_xml_file.ReadXml(xtr_xml_file)

            'Close the xmlTextReader and the stream to the file
            xtr_xml_file.Close()
            fs_stream_file.Close()

        Catch fe As FileNotFoundException        'File not found
            MessageBox.Show("File \program files\euro2004\teams.xml not found.")

        Catch xe As XmlException                'Xml exception
            MessageBox.Show("XmlException occured")

        End Try
    End Sub

    Private Sub frmTeams_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' frmSt is a new Form1 used here only for its image list.
        PictureBox1.Image = frmSt.ImageList1.Images(1)
        loadXMLData()
        PictureBox3.Image = ImageList1.Images(10)
        ' The index starts at -1, so this fires SelectedIndexChanged, which fills the list view.
        ListBox1.SelectedIndex = 0
        ListBox1.Focus()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim i As Integer
        Dim j As Integer
        PictureBox3.Image = ImageList1.Images(ListBox1.SelectedIndex)
        ListView1.Items.Clear()
        ' Skips filling when loading failed or the second table is absent.
        If ds_xml_file Is Nothing OrElse ds_xml_file.Tables.Count < 2 Then Exit Sub
        j = 0
        ' Reads 23 groups of three columns: j runs 0, 3, …, 66, so the last group uses columns 66
        ' to 68 and the row needs at least 69.
        For i = 0 To 22
            lvi = New ListViewItem(ds_xml_file.Tables(1).Rows(ListBox1.SelectedIndex).Item(j).ToString)
            ListView1.Items.Add(lvi)
            lvi_sub = New ListViewItem.ListViewSubItem
            lvi_sub.Text = ds_xml_file.Tables(1).Rows(ListBox1.SelectedIndex).Item(j + 1).ToString
            lvi.SubItems.Add(lvi_sub)
            lvi_sub = New ListViewItem.ListViewSubItem
            lvi_sub.Text = ds_xml_file.Tables(1).Rows(ListBox1.SelectedIndex).Item(j + 2).ToString
            lvi.SubItems.Add(lvi_sub)
            j = j + 3
        Next
    End Sub

End Class
