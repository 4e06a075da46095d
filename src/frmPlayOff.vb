' Reads a play-off XML file into a DataSet, shows the first seven rows of its second table in a
' list box, and displays the selected row in two labels. The file stream and reader are opened
' when the form is created, and they are read once on Load and then closed. The Change button
' opens a panel where the row's names, numbers and text can be edited, while Show opens the same
' panel read-only. OK writes the edits back into the row, saves the whole DataSet to the same path
' and rebuilds the list. The changed flag and dsPlayOff carry state between these handlers.
Imports System.IO
Imports System.Xml

Public Class frmPlayOff

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Const playoff_xml = "\program files\euro2004\playoff.xml"
    Public dsPlayOff As DataSet
    ''' <summary>
    ''' Opened with FileMode.Open as part of constructing the form, so the file must already exist
    ''' before the form is built; the reader below wraps this stream.
    ''' </summary>
    Public fs_playoff As FileStream = New FileStream(playoff_xml, FileMode.Open)
    Public xr As XmlTextReader = New XmlTextReader(fs_playoff)
    ''' <summary>
    ''' True after Change and False after Show; btnOK_Click checks it to decide whether to save or
    ''' only close the panel.
    ''' </summary>
    Public changed As Boolean

    Sub loadXMLData_PlayOff()
        dsPlayOff = New DataSet()
        Try
            ' With no resolver, external resources referenced by the document, such as a DTD, are
            ' not fetched.
            xr.XmlResolver = Nothing
            ' ReadXml infers the tables from the element nesting; the rest of the form uses only
            ' Tables(1), the second inferred table.
            dsPlayOff.ReadXml(xr)
            ' The reader and stream are closed after this single read, so calling this method a
            ' second time would read from a closed reader.
            xr.Close()
            fs_playoff.Close()
        Catch fe As FileNotFoundException
            MessageBox.Show("File " & playoff_xml & " not found.")
        Catch xe As XmlException
            MessageBox.Show("XmlException occured")
        End Try
    End Sub
    Private Sub frmPlayOff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadXMLData_PlayOff()
        lbLoad()
    End Sub
    Sub lbLoad()
        Dim lbPlayOff As String
        ' Exactly seven rows, 0 to 6, are shown, so Tables(1) needs at least seven rows or Rows(j)
        ' throws.
        For j As Integer = 0 To 6
            ' For a row with 6="Q1", 0="A", 2="1", 3="2" and 1="B", the entry is "Q1: A 1 - 2 B":
            ' column 6 is the prefix, columns 0 and 1 are the names, and 2 and 3 are the numbers
            ' between them.
            lbPlayOff = dsPlayOff.Tables(1).Rows(j)(6).ToString & ": " & dsPlayOff.Tables(1).Rows(j)(0).ToString & " " & dsPlayOff.Tables(1).Rows(j)(2).ToString & " - " & dsPlayOff.Tables(1).Rows(j)(3).ToString & " " & dsPlayOff.Tables(1).Rows(j)(1).ToString
            ListBox1.Items.Add(lbPlayOff)
        Next
        ListBox1.Focus()
        ' Moving the selection from -1 to 0 also raises SelectedIndexChanged, which fills the same
        ' two labels.
        ListBox1.SelectedIndex = 0
        Label1.Text = dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(7).ToString & vbCrLf & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(8).ToString & " - " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(4).ToString
        Label2.Text = dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(0).ToString & " " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(2).ToString & " - " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(3).ToString & " " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(1).ToString
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        ' Clearing the list leaves no selection (-1), and then there is no row to show.
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        Label1.Text = dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(7).ToString & vbCrLf & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(8).ToString & " - " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(4).ToString
        Label2.Text = dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(0).ToString & " " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(2).ToString & " - " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(3).ToString & " " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(1).ToString

    End Sub

    ''' <summary>
    ''' Opens the edit panel with blank combo boxes and zeroed numbers, so every field must be
    ''' chosen again; Label5 still shows the stored row until one of the editors changes.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        changed = True
        ComboBox1.Visible = True
        ComboBox2.Visible = True
        NumericUpDown1.Visible = True
        NumericUpDown2.Visible = True
        Label4.Visible = True
        TextBox1.ReadOnly = False
        ComboBox1.Text = Nothing
        ComboBox2.Text = Nothing
        NumericUpDown1.Value = 0
        NumericUpDown2.Value = 0
        Panel1.Visible = True
        Label3.Text = dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(6).ToString & ", " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(7).ToString & vbCrLf & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(8).ToString & " - " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(4).ToString
        Label5.Text = dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(0).ToString & " " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(2).ToString & " - " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(3).ToString & " " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(1).ToString
        TextBox1.Text = dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(5).ToString
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' This handler and the next three rebuild the Label5 preview in the same "name number - number
    ''' name" order as the list entries.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Label5.Text = ComboBox1.Text & " " & NumericUpDown1.Value.ToString & " - " & NumericUpDown2.Value.ToString & " " & ComboBox2.Text
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Label5.Text = ComboBox1.Text & " " & NumericUpDown1.Value.ToString & " - " & NumericUpDown2.Value.ToString & " " & ComboBox2.Text
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Label5.Text = ComboBox1.Text & " " & NumericUpDown1.Value.ToString & " - " & NumericUpDown2.Value.ToString & " " & ComboBox2.Text
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Label5.Text = ComboBox1.Text & " " & NumericUpDown1.Value.ToString & " - " & NumericUpDown2.Value.ToString & " " & ComboBox2.Text
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If changed = False Then
            Panel1.Visible = False
            Exit Sub
        End If
        ' Both names are required; the numbers default to 0 and are accepted as they are.
        If ComboBox1.Text = "" Or ComboBox2.Text = "" Then
            MsgBox("Select Team", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The edits go into the row at the current list index, which matches the table row because
        ' lbLoad adds rows in table order.
        dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(0) = ComboBox1.Text
        dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(1) = ComboBox2.Text
        dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(2) = NumericUpDown1.Value.ToString
        dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(3) = NumericUpDown2.Value.ToString
        dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(5) = TextBox1.Text
        ' Overwrites the file with the whole DataSet, including the tables this form does not
        ' display.
        dsPlayOff.WriteXml(playoff_xml)
        Me.ListBox1.Items.Clear()
        ' Rebuilding the list resets the selection to the first row, not to the row that was just
        ' edited.
        lbLoad()
        Panel1.Visible = False
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' Clearing the flag makes OK only close the panel, so nothing shown here is saved.
        changed = False
        Label4.Visible = False
        Label3.Text = dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(6).ToString & ", " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(7).ToString & vbCrLf & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(8).ToString & " - " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(4).ToString
        Label5.Text = dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(0).ToString & " " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(2).ToString & " - " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(3).ToString & " " & dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(1).ToString
        TextBox1.Text = ""
        TextBox1.ReadOnly = True
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        NumericUpDown1.Visible = False
        NumericUpDown2.Visible = False
        TextBox1.Text = dsPlayOff.Tables(1).Rows(ListBox1.SelectedIndex)(5).ToString
        Panel1.Visible = True
    End Sub
End Class
