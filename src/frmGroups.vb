' Shows the four groups' standings and match results from two XML files, and lets the user view or
' edit a single match result. The load handler reads groups.xml (team names) and results.xml
' (matches) into dsGr and dsRes. A click on one of the four group pictures sets select_table,
' lists that group's six matches in ListBox1 and tallies each team's record into result_table.
' Sort_Table then orders result_table, and the handler copies it into ListView1. btnShow and
' btnChange open a panel for the match stored in lb1_sel_idx. btnOK writes an edited score into
' dsRes, saves results.xml and reruns the group's click handler.
Imports System.Xml
Imports System.IO

Public Class frmGroups

    ''' <summary>
    ''' A second Form1 instance is created together with this form. The load handler reads only its
    ''' ImageList1, to set PictureBox1, and this form's code never displays it.
    ''' </summary>
    Public frmSt As New Form1
    ''' <summary>
    ''' Read once through fs_group. dsGr.Tables(1).Rows(g).Item(0) to Item(3) are used as the four
    ''' team names of group g, with rows 0 to 3 taken by the four group handlers in order.
    ''' </summary>
    Public Const gr_xml As String = "\program files\euro2004\groups.xml"
    Public dsGr As DataSet
    ''' <summary>
    ''' Read once at load, and rewritten in full by btnOK_Click through dsRes.WriteXml, so edits
    ''' made in the panel persist at this path.
    ''' </summary>
    Public Const res_xml As String = "\program files\euro2004\results.xml"
    ''' <summary>
    ''' Tables(1) holds one row per match, six consecutive rows per group: rows 0-5, 6-11, 12-17 and
    ''' 18-23. Columns 0 and 1 are the two sides' names, and columns 2 and 3 are their goals, where
    ''' the text "..." marks a match not yet scored. Column 6 is the text shown in TextBox1, and
    ''' column 7 holds two two-digit ImageList2 indexes. Columns 4 and 5 appear only in the match
    ''' list lines.
    ''' </summary>
    Public dsRes As DataSet
    ''' <summary>
    ''' Opened while the form instance is being constructed, because field initializers run right
    ''' after MyBase.New and before InitializeComponent. FileMode.Open requires the file to exist
    ''' already. loadXMLData_gr_res closes the stream after reading.
    ''' </summary>
    Public fs_group As New FileStream(gr_xml, FileMode.Open)
    ''' <summary>
    ''' Consumed once by dsGr.ReadXml and then closed, so each reader serves a single load per form
    ''' instance.
    ''' </summary>
    Public xr As New XmlTextReader(fs_group)
    ''' <summary>
    ''' Same lifetime as fs_group. Closing it after the read releases results.xml before btnOK_Click
    ''' writes that file back.
    ''' </summary>
    Public fs_res As New FileStream(res_xml, FileMode.Open)
    Public xr1 As New XmlTextReader(fs_res)
    ''' <summary>
    ''' This is the index within ListBox1, which lists only the current group's six matches, so it
    ''' runs 0-5. It becomes a dsRes row once the group offset is added. Clearing the list leaves
    ''' it at the last chosen match.
    ''' </summary>
    Public lb1_sel_idx As Integer
    ''' <summary>
    ''' The group on screen, from 1 to 4, set first thing by pbGrA_Click to pbGrD_Click. btnChange,
    ''' btnShow and btnOK turn it into a row offset of 0, 6, 12 or 18. btnOK also uses it to pick
    ''' which click handler refreshes the view. It stays 0 until a group is chosen, and no Case in
    ''' those handlers matches 0.
    ''' </summary>
    Public select_table As Integer
    ''' <summary>
    ''' True after btnChange_Click and False after btnShow_Click. btnOK_Click writes and saves the
    ''' result only when it is True; otherwise OK just closes the panel.
    ''' </summary>
    Public change_res As Boolean
    ''' <summary>
    ''' Per-team standings rebuilt by each group click handler: rows 0-3 are the four teams. The
    ''' nine text columns are: 0 image index, 1 name, 2 played, 3 won, 4 drawn, 5 lost, 6 goals for,
    ''' 7 goals against, 8 points. Sort_Table reorders the rows in place before they are copied into
    ''' ListView1.
    ''' </summary>
    Public result_table(3, 8) As String

    ''' <summary>
    ''' Reads both XML files into fresh DataSets through the readers opened at construction, then
    ''' closes readers and streams. Every group handler and both panel handlers index Tables(1) of
    ''' these sets, so they depend on this read having filled them. A FileNotFoundException or
    ''' XmlException raised inside the Try is reported in a message box and not rethrown.
    ''' </summary>
    Public Sub loadXMLData_gr_res()

        ' New sets are created before reading, so dsGr and dsRes are never Nothing after this
        ' runs, even when a read is interrupted by a caught exception.
        dsGr = New DataSet
        dsRes = New DataSet

        Try
            ' With XmlResolver set to Nothing, neither reader resolves external resources such as
            ' DTDs or external entities referenced from the files.
            xr.XmlResolver = Nothing
            xr1.XmlResolver = Nothing
            ' ReadXml infers tables from the element nesting. The rest of the form uses only the
            ' second inferred table, index 1, of each set.
            dsGr.ReadXml(xr)
            dsRes.ReadXml(xr1)
            ' Readers are closed before their streams; this releases both file handles once the
            ' data is in memory.
            xr.Close()
            fs_group.Close()
            xr1.Close()
            fs_res.Close()
        Catch ex As System.IO.FileNotFoundException
            MessageBox.Show("File \program files\euro2004\groups.xml not found.")
        Catch ex As XmlException
            MessageBox.Show("XmlException occured")
        End Try

    End Sub

    ''' <summary>
    ''' Field initializers, including the Form1 instance and the four file and reader objects, run
    ''' right after MyBase.New. The XML files are therefore opened before the designer controls
    ''' exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Sets the pictures, hides the result panel and then reads the data. No data is shown until a
    ''' group picture is clicked.
    ''' </summary>
    Private Sub frmGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 1 of the other form's ImageList1; the group pictures below use this form's own
        ' ImageList1.
        PictureBox1.Image = frmSt.ImageList1.Images(1)
        ' The view and edit panel starts hidden; only btnChange and btnShow reveal it.
        HideChangeResult()
        ' Images 0 to 3 of this form's ImageList1 go to the four group pictures in order.
        pbGrA.Image = Me.ImageList1.Images(0)
        pbGrB.Image = Me.ImageList1.Images(1)
        pbGrC.Image = Me.ImageList1.Images(2)
        pbGrD.Image = Me.ImageList1.Images(3)
        loadXMLData_gr_res()
    End Sub

    ''' <summary>
    ''' Shows group 1: matches in rows 0-5 of the match table, team names in row 0 of the group
    ''' table. For each of the four teams it zeroes seven counters and walks the three matches that
    ''' team played. It then stores the totals in one result_table row, lists the matches, sorts,
    ''' and fills ListView1. pbGrB_Click to pbGrD_Click repeat these steps with their own rows.
    ''' </summary>
    Private Sub pbGrA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGrA.Click
        select_table = 1
        ' Per-team counters: i played, m won, dr drawn, ls lost, k goals for, l goals against, j
        ' points. k and i are reused later as loop counters, once all four team rows have been
        ' stored.
        Dim i, j, k, l, m, dr, ls As Integer
        Dim item As ListViewItem
        Dim subItem As ListViewItem.ListViewSubItem
        Dim t1 As String
        ' Both lists are cleared first, so repeated clicks never add duplicate lines. This
        ' includes the refresh that btnOK_Click triggers by calling this handler.
        ListBox1.Items.Clear()
        ListView1.Items.Clear()
        ' Switches from the four group pictures to the match list, standings and their buttons.
        ShowGroup()
        i = 0
        m = 0
        dr = 0
        ls = 0
        k = 0
        l = 0
        j = 0
        ' Team in column 0 is the first side in row 0 and the second side in rows 3 and 4. Its
        ' goals therefore come from column 2 in row 0 and from column 3 in the other two. A match
        ' is counted only when this team's goal cell is not "...".
        If dsRes.Tables(1).Rows(0).Item(2).ToString <> "..." Then
            i += 1
            ' Convert.ToInt32 parses the cell text; any value other than "..." must be a whole
            ' number, or a FormatException ends the handler.
            k += Convert.ToInt32(dsRes.Tables(1).Rows(0).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(0).Item(3))
            ' Three separate checks add 3 points for more goals and 1 for equal goals, and count a
            ' loss for fewer. Example: a 2 - 1 in row 0 leaves this team at played 1, won 1, for
            ' 2, against 1, points 3.
            If dsRes.Tables(1).Rows(0).Item(2).ToString > dsRes.Tables(1).Rows(0).Item(3).ToString Then
                m += 1
                j += 3
            End If
            ' A draw adds to both dr and j, so a team with three draws ends on 3 points, the same
            ' as one win.
            If dsRes.Tables(1).Rows(0).Item(2).ToString = dsRes.Tables(1).Rows(0).Item(3).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(0).Item(2).ToString < dsRes.Tables(1).Rows(0).Item(3).ToString Then
                ls += 1
            End If
        End If
        ' Row 3 with this team as second side: its goals are column 3 and the opponent's are
        ' column 2, the reverse of the block above.
        If dsRes.Tables(1).Rows(3).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(3).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(3).Item(2))
            If dsRes.Tables(1).Rows(3).Item(3).ToString > dsRes.Tables(1).Rows(3).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(3).Item(3).ToString = dsRes.Tables(1).Rows(3).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(3).Item(3).ToString < dsRes.Tables(1).Rows(3).Item(2).ToString Then
                ls += 1
            End If
        End If
        ' Row 4, again as second side, is read the same way as row 3.
        If dsRes.Tables(1).Rows(4).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(4).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(4).Item(2))
            If dsRes.Tables(1).Rows(4).Item(3).ToString > dsRes.Tables(1).Rows(4).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(4).Item(3).ToString = dsRes.Tables(1).Rows(4).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(4).Item(3).ToString < dsRes.Tables(1).Rows(4).Item(2).ToString Then
                ls += 1
            End If
        End If

        ' Column 0 holds an image index as text; it becomes the ListView row's ImageIndex after
        ' sorting. For this group the indexes in team order are 1, 0, 3 and 2.
        result_table(0, 0) = "1"
        ' The name is taken from the group table by column, so the team order here follows the
        ' columns of that row, not the match rows.
        result_table(0, 1) = dsGr.Tables(1).Rows(0).Item(0).ToString
        result_table(0, 2) = i.ToString
        result_table(0, 3) = m.ToString
        result_table(0, 4) = dr.ToString
        result_table(0, 5) = ls.ToString
        result_table(0, 6) = k.ToString
        result_table(0, 7) = l.ToString
        result_table(0, 8) = j.ToString

        ' All seven counters must be reset before the next team; skipping one would carry the
        ' previous team's totals into its row.
        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 1 is the second side in rows 0 and 5 and the first side in row 2. Across
        ' the four teams, each of rows 0-5 is read once from each side, so every match is counted
        ' for both of its teams.
        If dsRes.Tables(1).Rows(0).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(0).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(0).Item(2))
            If dsRes.Tables(1).Rows(0).Item(3).ToString > dsRes.Tables(1).Rows(0).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(0).Item(3).ToString = dsRes.Tables(1).Rows(0).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(0).Item(3).ToString < dsRes.Tables(1).Rows(0).Item(2).ToString Then
                ls += 1
            End If
        End If

        ' Row 2 with this team as first side: goals for come from column 2, against from column 3.
        If dsRes.Tables(1).Rows(2).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(2).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(2).Item(3))
            If dsRes.Tables(1).Rows(2).Item(2).ToString > dsRes.Tables(1).Rows(2).Item(3).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(2).Item(2).ToString = dsRes.Tables(1).Rows(2).Item(3).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(2).Item(2).ToString < dsRes.Tables(1).Rows(2).Item(3).ToString Then
                ls += 1
            End If
        End If

        ' Row 5 as second side: goals for from column 3.
        If dsRes.Tables(1).Rows(5).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(5).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(5).Item(2))
            If dsRes.Tables(1).Rows(5).Item(3).ToString > dsRes.Tables(1).Rows(5).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(5).Item(3).ToString = dsRes.Tables(1).Rows(5).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(5).Item(3).ToString < dsRes.Tables(1).Rows(5).Item(2).ToString Then
                ls += 1
            End If
        End If

        result_table(1, 0) = "0"
        result_table(1, 1) = dsGr.Tables(1).Rows(0).Item(1).ToString
        result_table(1, 2) = i.ToString
        result_table(1, 3) = m.ToString
        result_table(1, 4) = dr.ToString
        result_table(1, 5) = ls.ToString
        result_table(1, 6) = k.ToString
        result_table(1, 7) = l.ToString
        result_table(1, 8) = j.ToString

        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 2 is the first side in rows 1 and 4 and the second side in row 2. The
        ' win, draw and loss rules are the same as for the first two teams.
        If dsRes.Tables(1).Rows(1).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(1).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(1).Item(3))
            If dsRes.Tables(1).Rows(1).Item(2) > dsRes.Tables(1).Rows(1).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(1).Item(2) = dsRes.Tables(1).Rows(1).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(1).Item(2) < dsRes.Tables(1).Rows(1).Item(3) Then
                ls += 1
            End If
        End If

        ' Row 2 is the same match read for team 1 above, now from the other side, so its goals for
        ' and against are swapped.
        If dsRes.Tables(1).Rows(2).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(2).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(2).Item(2))
            If dsRes.Tables(1).Rows(2).Item(3) > dsRes.Tables(1).Rows(2).Item(2) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(2).Item(3) = dsRes.Tables(1).Rows(2).Item(2) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(2).Item(3) < dsRes.Tables(1).Rows(2).Item(2) Then
                ls += 1
            End If
        End If

        ' Row 4 is the match already counted for team 0 as second side, now read from the first
        ' side.
        If dsRes.Tables(1).Rows(4).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(4).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(4).Item(3))
            If dsRes.Tables(1).Rows(4).Item(2) > dsRes.Tables(1).Rows(4).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(4).Item(2) = dsRes.Tables(1).Rows(4).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(4).Item(2) < dsRes.Tables(1).Rows(4).Item(3) Then
                ls += 1
            End If
        End If

        ' Team 2 receives image index "3".
        result_table(2, 0) = "3"
        result_table(2, 1) = dsGr.Tables(1).Rows(0).Item(2).ToString
        result_table(2, 2) = i.ToString
        result_table(2, 3) = m.ToString
        result_table(2, 4) = dr.ToString
        result_table(2, 5) = ls.ToString
        result_table(2, 6) = k.ToString
        result_table(2, 7) = l.ToString
        result_table(2, 8) = j.ToString

        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 3 is the second side in row 1 and the first side in rows 3 and 5.
        If dsRes.Tables(1).Rows(1).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(1).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(1).Item(2))
            If dsRes.Tables(1).Rows(1).Item(3) > dsRes.Tables(1).Rows(1).Item(2) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(1).Item(3) = dsRes.Tables(1).Rows(1).Item(2) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(1).Item(3) < dsRes.Tables(1).Rows(1).Item(2) Then
                ls += 1
            End If
        End If

        ' Row 3 as first side: this is team 0's match from the other side.
        If dsRes.Tables(1).Rows(3).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(3).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(3).Item(3))
            If dsRes.Tables(1).Rows(3).Item(2) > dsRes.Tables(1).Rows(3).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(3).Item(2) = dsRes.Tables(1).Rows(3).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(3).Item(2) < dsRes.Tables(1).Rows(3).Item(3) Then
                ls += 1
            End If
        End If

        ' Row 5 as first side, the match counted for team 1 above.
        If dsRes.Tables(1).Rows(5).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(5).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(5).Item(3))
            If dsRes.Tables(1).Rows(5).Item(2) > dsRes.Tables(1).Rows(5).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(5).Item(2) = dsRes.Tables(1).Rows(5).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(5).Item(2) < dsRes.Tables(1).Rows(5).Item(3) Then
                ls += 1
            End If
        End If

        ' After this row, result_table holds the unsorted standings in team order.
        result_table(3, 0) = "2"
        result_table(3, 1) = dsGr.Tables(1).Rows(0).Item(3).ToString
        result_table(3, 2) = i.ToString
        result_table(3, 3) = m.ToString
        result_table(3, 4) = dr.ToString
        result_table(3, 5) = ls.ToString
        result_table(3, 6) = k.ToString
        result_table(3, 7) = l.ToString
        result_table(3, 8) = j.ToString

        ' Rows 0-5 are added in order, so ListBox1 index n is match row n; btnChange, btnShow and
        ' btnOK rely on this by adding 0 for this group. Each line reads column 4, column 5 in
        ' brackets, first name, score, second name. With columns 0 to 5 holding X, Y, 2, 1, a, b,
        ' the line is "a(b) X 2 - 1 Y".
        For k = 0 To 5
            t1 = dsRes.Tables(1).Rows(k).Item(4).ToString & "(" & dsRes.Tables(1).Rows(k).Item(5).ToString & ") " & dsRes.Tables(1).Rows(k).Item(0).ToString & " " & dsRes.Tables(1).Rows(k).Item(2).ToString & " - " & dsRes.Tables(1).Rows(k).Item(3).ToString & " " & dsRes.Tables(1).Rows(k).Item(1).ToString
            ListBox1.Items.Add(t1)
        Next
        ' Sorting has to come after all four rows are stored and before the ListView is built,
        ' because the ListView copies rows in their current order.
        Sort_Table()

        ' One ListView row per team in sorted order: the name with a leading space, then played,
        ' won, drawn, lost, goals and points. ListView1's columns are filled in that order.
        For i = 0 To 3

            item = New ListViewItem(" " & result_table(i, 1))
            ' The text index is converted implicitly to an Integer and chooses the row's picture
            ' from the ListView's image list.
            item.ImageIndex = result_table(i, 0)
            ListView1.Items.Add(item)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 2)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 3)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 4)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 5)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            ' Goals for and against are joined into one cell; for example, 4 and 2 become "4-2".
            subItem.Text = result_table(i, 6) & "-" & result_table(i, 7)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 8)
            item.SubItems.Add(subItem)

        Next
    End Sub

    ''' <summary>
    ''' Selection sort on result_table, descending by points in column 8, with ties broken by the
    ''' larger goal difference (column 6 minus column 7). For each position k it finds the best row
    ''' among k to 3 and swaps it into k, moving all nine columns. Rows equal in both points and
    ''' difference keep their order, because only a strictly better row replaces the candidate.
    ''' </summary>
    Public Sub Sort_Table()
        Dim k, i As Integer
        Dim t_buf_pts As Integer
        Dim t_idx As Integer
        ' Holds row k's nine values while row t_idx is copied over it.
        Dim t_buf(1, 8) As Object


        For k = 0 To 3
            ' The candidate starts as row k itself. Convert.ToInt16 parses the text columns, so
            ' they must be numeric and within the Int16 range.
            t_buf_pts = Convert.ToInt16(result_table(k, 8))
            t_idx = k
            ' Worked example: points 4, 7, 7, 1 with goal differences +1, 0, +2, -3. For k = 0 the
            ' candidate moves to row 1 (7 > 4), then to row 2 (same 7 points, +2 beats 0). Rows 0
            ' and 2 are then swapped, giving 7(+2), 7(0), 4(+1), 1(-3).
            For i = k To 3
                If Convert.ToInt16(result_table(i, 8)) > t_buf_pts Then
                    t_buf_pts = Convert.ToInt16(result_table(i, 8))
                    t_idx = i
                End If

                ' This check also runs right after a points update, when i equals t_idx. It then
                ' changes nothing, since a difference is never greater than itself.
                If Convert.ToInt16(result_table(i, 8)) = t_buf_pts Then
                    If (Convert.ToInt16(result_table(i, 6)) - Convert.ToInt16(result_table(i, 7))) > (Convert.ToInt16(result_table(t_idx, 6)) - Convert.ToInt16(result_table(t_idx, 7))) Then
                        t_buf_pts = Convert.ToInt16(result_table(i, 8))
                        t_idx = i
                    End If
                End If
            Next

            ' Swaps rows k and t_idx column by column; when t_idx equals k, the row is written
            ' back unchanged.
            t_buf(0, 0) = result_table(k, 0)
            t_buf(0, 1) = result_table(k, 1)
            t_buf(0, 2) = result_table(k, 2)
            t_buf(0, 3) = result_table(k, 3)
            t_buf(0, 4) = result_table(k, 4)
            t_buf(0, 5) = result_table(k, 5)
            t_buf(0, 6) = result_table(k, 6)
            t_buf(0, 7) = result_table(k, 7)
            t_buf(0, 8) = result_table(k, 8)
            result_table(k, 0) = result_table(t_idx, 0)
            result_table(k, 1) = result_table(t_idx, 1)
            result_table(k, 2) = result_table(t_idx, 2)
            result_table(k, 3) = result_table(t_idx, 3)
            result_table(k, 4) = result_table(t_idx, 4)
            result_table(k, 5) = result_table(t_idx, 5)
            result_table(k, 6) = result_table(t_idx, 6)
            result_table(k, 7) = result_table(t_idx, 7)
            result_table(k, 8) = result_table(t_idx, 8)

            result_table(t_idx, 0) = t_buf(0, 0)
            result_table(t_idx, 1) = t_buf(0, 1)
            result_table(t_idx, 2) = t_buf(0, 2)
            result_table(t_idx, 3) = t_buf(0, 3)
            result_table(t_idx, 4) = t_buf(0, 4)
            result_table(t_idx, 5) = t_buf(0, 5)
            result_table(t_idx, 6) = t_buf(0, 6)
            result_table(t_idx, 7) = t_buf(0, 7)
            result_table(t_idx, 8) = t_buf(0, 8)

        Next

    End Sub

    ''' <summary>
    ''' Returns to the group picker by hiding the match list, the standings and their three buttons
    ''' and showing the four group pictures. ShowGroup sets each of these nine controls to the
    ''' opposite state.
    ''' </summary>
    Public Sub ShowGroupsList()
        ListBox1.Visible = False
        ListView1.Visible = False
        Button1.Visible = False
        btnChange.Visible = False
        btnShow.Visible = False
        pbGrA.Visible = True
        pbGrB.Visible = True
        pbGrC.Visible = True
        pbGrD.Visible = True

    End Sub

    ''' <summary>
    ''' Called by each group handler before it fills the lists, so the details replace the picker.
    ''' </summary>
    Public Sub ShowGroup()
        ListBox1.Visible = True
        ListView1.Visible = True
        Button1.Visible = True
        btnChange.Visible = True
        btnShow.Visible = True
        pbGrA.Visible = False
        pbGrB.Visible = False
        pbGrC.Visible = False
        pbGrD.Visible = False
    End Sub

    ''' <summary>
    ''' Hides every control of the view and edit panel; used at load, by Cancel and at the end of
    ''' OK.
    ''' </summary>
    Public Sub HideChangeResult()
        ListBox2.Visible = False
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        PictureBox2.Visible = False
        PictureBox3.Visible = False
        NumericUpDown1.Visible = False
        NumericUpDown2.Visible = False
        TextBox1.Visible = False
        btnOK.Visible = False
        btnCancel.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the full edit layout, including both NumericUpDowns and Label5 and Label6.
    ''' btnShow_Click shows a smaller set of these controls by hand.
    ''' </summary>
    Public Sub ShowChangeResult()
        ListBox2.Visible = True
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        PictureBox2.Visible = True
        PictureBox3.Visible = True
        NumericUpDown1.Value = 0
        NumericUpDown1.Value = 0
        NumericUpDown1.Visible = True
        NumericUpDown2.Visible = True
        TextBox1.Visible = True
        btnOK.Visible = True
        btnCancel.Visible = True

    End Sub

    ''' <summary>
    ''' Only visibility changes, so the last group's lists stay filled but hidden until the next
    ''' group click clears them.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ShowGroupsList()
    End Sub

    ''' <summary>
    ''' btnShow_Click makes TextBox1 read-only, so leaving the panel restores it to editable for a
    ''' later edit.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        TextBox1.ReadOnly = False
        HideChangeResult()
    End Sub

    ''' <summary>
    ''' The selected index is stored for btnChange, btnShow and btnOK, which read it later. Those
    ''' handlers use it without checking, so the -1 of a cleared list is not stored.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex <> -1 Then lb1_sel_idx = ListBox1.SelectedIndex
    End Sub

    ''' <summary>
    ''' Closes the panel. In edit mode it first writes the spinner values and text into the selected
    ''' match row, saves all of dsRes to results.xml, and recomputes the current group's view. The
    ''' row is lb1_sel_idx plus 0, 6, 12 or 18 according to select_table.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim i As Integer
        Dim t_s As String

        TextBox1.ReadOnly = False
        If change_res = True Then
            Select Case select_table
                Case 1
                    ' Goals are stored as text, like the rest of the column. Once saved, the match
                    ' no longer reads "..." and is counted in the standings.
                    dsRes.Tables(1).Rows(lb1_sel_idx).Item(2) = NumericUpDown1.Value.ToString
                    dsRes.Tables(1).Rows(lb1_sel_idx).Item(3) = NumericUpDown2.Value.ToString
                    dsRes.Tables(1).Rows(lb1_sel_idx).Item(6) = TextBox1.Text
                Case 2
                    dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(2) = NumericUpDown1.Value.ToString
                    dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(3) = NumericUpDown2.Value.ToString
                    dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(6) = TextBox1.Text
                Case 3
                    ' Example: group 3 with list index 2 writes row 14.
                    dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(2) = NumericUpDown1.Value.ToString
                    dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(3) = NumericUpDown2.Value.ToString
                    dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(6) = TextBox1.Text
                Case 4
                    dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(2) = NumericUpDown1.Value.ToString
                    dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(3) = NumericUpDown2.Value.ToString
                    dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(6) = TextBox1.Text
                Case Else
            End Select
            ' WriteXml rewrites the whole file at res_xml from the in-memory set, including the
            ' rows of the other groups.
            dsRes.WriteXml(res_xml)
            ' ListBox1 is refilled from the offset rows in the same line format as the group
            ' handlers.
            ListBox1.Items.Clear()
            Select Case select_table
                Case 1
                    For i = 0 To 5
                        t_s = dsRes.Tables(1).Rows(i).Item(4).ToString & "(" & dsRes.Tables(1).Rows(i).Item(5).ToString & ") " & dsRes.Tables(1).Rows(i).Item(0).ToString & " " & dsRes.Tables(1).Rows(i).Item(2).ToString & " - " & dsRes.Tables(1).Rows(i).Item(3).ToString & " " & dsRes.Tables(1).Rows(i).Item(1).ToString
                        ListBox1.Items.Add(t_s)
                    Next
                Case 2
                    For i = 6 To 11
                        t_s = dsRes.Tables(1).Rows(i).Item(4).ToString & "(" & dsRes.Tables(1).Rows(i).Item(5).ToString & ") " & dsRes.Tables(1).Rows(i).Item(0).ToString & " " & dsRes.Tables(1).Rows(i).Item(2).ToString & " - " & dsRes.Tables(1).Rows(i).Item(3).ToString & " " & dsRes.Tables(1).Rows(i).Item(1).ToString
                        ListBox1.Items.Add(t_s)
                    Next
                Case 3
                    For i = 12 To 17
                        t_s = dsRes.Tables(1).Rows(i).Item(4).ToString & "(" & dsRes.Tables(1).Rows(i).Item(5).ToString & ") " & dsRes.Tables(1).Rows(i).Item(0).ToString & " " & dsRes.Tables(1).Rows(i).Item(2).ToString & " - " & dsRes.Tables(1).Rows(i).Item(3).ToString & " " & dsRes.Tables(1).Rows(i).Item(1).ToString
                        ListBox1.Items.Add(t_s)
                    Next
                Case 4
                    For i = 18 To 23
                        t_s = dsRes.Tables(1).Rows(i).Item(4).ToString & "(" & dsRes.Tables(1).Rows(i).Item(5).ToString & ") " & dsRes.Tables(1).Rows(i).Item(0).ToString & " " & dsRes.Tables(1).Rows(i).Item(2).ToString & " - " & dsRes.Tables(1).Rows(i).Item(3).ToString & " " & dsRes.Tables(1).Rows(i).Item(1).ToString
                        ListBox1.Items.Add(t_s)
                    Next
            End Select
            ' Calling the group handler reruns the full tally, so the standings reflect the new
            ' score; it also clears and refills ListBox1 again.
            Select Case select_table
                Case 1
                    pbGrA_Click(sender, e)
                Case 2
                    pbGrB_Click(sender, e)
                Case 3
                    pbGrC_Click(sender, e)
                Case 4
                    pbGrD_Click(sender, e)
                Case Else

            End Select
        End If
        ' Runs in both modes, so OK always closes the panel.
        HideChangeResult()
    End Sub

    ''' <summary>
    ''' Opens the panel in edit mode for the match at lb1_sel_idx in the current group. The labels
    ''' show the two sides' names and TextBox1 shows column 6. The spinners start at 0 rather than
    ''' at the saved score, and both pictures come from column 7. With no match picked yet,
    ''' lb1_sel_idx is 0, so the group's first match is used.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        Dim t_s As String
        Dim a, b As Integer

        change_res = True
        ListBox2.Items.Clear()
        TextBox1.Text = ""
        ' Resetting here and then setting Label5 and Label6 directly keeps the labels at 0.
        ' ValueChanged fires only on a change, so it would not update them when a spinner already
        ' held 0.
        NumericUpDown1.Value = 0
        NumericUpDown2.Value = 0
        PictureBox2.Visible = True
        PictureBox3.Visible = True
        ShowChangeResult()
        Label5.Text = NumericUpDown1.Value.ToString
        Label6.Text = NumericUpDown2.Value.ToString

        Select Case select_table
            Case 1
                ' The names carry a trailing colon, as captions for the score spinners; Label4
                ' shows both names as the match title.
                Label1.Text = dsRes.Tables(1).Rows(lb1_sel_idx).Item(0) & ":"
                Label2.Text = dsRes.Tables(1).Rows(lb1_sel_idx).Item(1) & ":"
                Label4.Text = dsRes.Tables(1).Rows(lb1_sel_idx).Item(0) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx).Item(1)
                TextBox1.Text = dsRes.Tables(1).Rows(lb1_sel_idx).Item(6)
                ' Column 7 must be at least five characters long, with digits at positions 0-1 and
                ' 3-4, or Substring or Integer.Parse throws; position 2 is skipped. For "07 12"
                ' this gives a = 7 and b = 12.
                t_s = dsRes.Tables(1).Rows(lb1_sel_idx).Item(7).ToString
                a = Integer.Parse(t_s.Substring(0, 2))
                b = Integer.Parse(t_s.Substring(3, 2))
            Case 2
                ' Same steps as above, for rows 6 to 11.
                Label1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(0) & ":"
                Label2.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(1) & ":"
                Label4.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(0) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(1)
                TextBox1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(6)
                t_s = dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(7).ToString
                a = Integer.Parse(t_s.Substring(0, 2))
                b = Integer.Parse(t_s.Substring(3, 2))
            Case 3
                Label1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(0) & ":"
                Label2.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(1) & ":"
                Label4.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(0) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(1)
                TextBox1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(6)
                t_s = dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(7).ToString
                a = Integer.Parse(t_s.Substring(0, 2))
                b = Integer.Parse(t_s.Substring(3, 2))
            Case 4
                Label1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(0) & ":"
                Label2.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(1) & ":"
                Label4.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(0) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(1)
                TextBox1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(6)
                t_s = dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(7).ToString
                a = Integer.Parse(t_s.Substring(0, 2))
                b = Integer.Parse(t_s.Substring(3, 2))
        End Select

        ' a and b must be valid indexes into ImageList2. If select_table matched no Case, both
        ' stay 0.
        PictureBox2.Image = ImageList2.Images(a)
        PictureBox3.Image = ImageList2.Images(b)

    End Sub

    ''' <summary>
    ''' Opens a read-only view of the selected match. change_res is False, so OK only closes the
    ''' panel, and TextBox1 is read-only. Label1 and Label2 show each side's name with its goals;
    ''' the spinners, Label5 and Label6 stay hidden.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Dim t_s As String
        Dim a, b As Integer

        change_res = False
        ListBox2.Items.Clear()
        TextBox1.Text = ""
        ' Cancel and OK both set ReadOnly back to False.
        TextBox1.ReadOnly = True
        ListBox2.Visible = True
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        PictureBox2.Visible = True
        PictureBox3.Visible = True
        TextBox1.Visible = True
        btnOK.Visible = True
        btnCancel.Visible = True

        Select Case select_table
            Case 1
                ' Example: columns 0 and 2 holding X and 2 give "X - 2"; an unplayed match shows
                ' "X - ...".
                Label1.Text = dsRes.Tables(1).Rows(lb1_sel_idx).Item(0).ToString & " - " & dsRes.Tables(1).Rows(lb1_sel_idx).Item(2).ToString
                Label2.Text = dsRes.Tables(1).Rows(lb1_sel_idx).Item(1) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx).Item(3).ToString
                Label4.Text = dsRes.Tables(1).Rows(lb1_sel_idx).Item(0) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx).Item(1)
                TextBox1.Text = dsRes.Tables(1).Rows(lb1_sel_idx).Item(6)
                ' Column 7 is parsed exactly as in btnChange_Click, with the same five-character
                ' requirement.
                t_s = dsRes.Tables(1).Rows(lb1_sel_idx).Item(7).ToString
                a = Integer.Parse(t_s.Substring(0, 2))
                b = Integer.Parse(t_s.Substring(3, 2))
            Case 2
                Label1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(0).ToString & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(2).ToString
                Label2.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(1) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(3).ToString
                Label4.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(0) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(1)
                TextBox1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(6)
                t_s = dsRes.Tables(1).Rows(lb1_sel_idx + 6).Item(7).ToString
                a = Integer.Parse(t_s.Substring(0, 2))

                b = Integer.Parse(t_s.Substring(3, 2))
            Case 3
                Label1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(0).ToString & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(2).ToString
                Label2.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(1) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(3).ToString
                Label4.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(0) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(1)
                TextBox1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(6)
                t_s = dsRes.Tables(1).Rows(lb1_sel_idx + 12).Item(7).ToString
                a = Integer.Parse(t_s.Substring(0, 2))
                b = Integer.Parse(t_s.Substring(3, 2))
            Case 4
                Label1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(0).ToString & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(2).ToString
                Label2.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(1) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(3).ToString
                Label4.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(0) & " - " & dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(1)
                TextBox1.Text = dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(6)
                t_s = dsRes.Tables(1).Rows(lb1_sel_idx + 18).Item(7).ToString
                a = Integer.Parse(t_s.Substring(0, 2))
                b = Integer.Parse(t_s.Substring(3, 2))
        End Select

        PictureBox2.Image = ImageList2.Images(a)
        PictureBox3.Image = ImageList2.Images(b)
    End Sub

    ''' <summary>
    ''' Same steps as pbGrA_Click for group 2: matches in rows 6-11 and team names in row 1 of the
    ''' group table. The image indexes in team order are 10, 9, 11 and 8. The rows each team reads
    ''' differ from group 1, so each group handler carries its own row list.
    ''' </summary>
    Private Sub pbGrB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGrB.Click
        select_table = 2
        Dim i, j, k, l, m, dr, ls As Integer
        Dim item As ListViewItem
        Dim subItem As ListViewItem.ListViewSubItem
        Dim t1 As String
        ListBox1.Items.Clear()
        ListView1.Items.Clear()
        ShowGroup()
        i = 0
        m = 0
        dr = 0
        ls = 0
        k = 0
        l = 0
        j = 0
        ' Team in column 0 is the first side in row 7 and the second side in rows 9 and 11.
        If dsRes.Tables(1).Rows(7).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(7).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(7).Item(3))
            If dsRes.Tables(1).Rows(7).Item(2).ToString > dsRes.Tables(1).Rows(7).Item(3).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(7).Item(2).ToString = dsRes.Tables(1).Rows(7).Item(3).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(7).Item(2).ToString < dsRes.Tables(1).Rows(7).Item(3).ToString Then
                ls += 1
            End If
        End If
        ' Row 9 as second side: goals for from column 3.
        If dsRes.Tables(1).Rows(9).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(9).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(9).Item(2))
            If dsRes.Tables(1).Rows(9).Item(3).ToString > dsRes.Tables(1).Rows(9).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(9).Item(3).ToString = dsRes.Tables(1).Rows(9).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(9).Item(3).ToString < dsRes.Tables(1).Rows(9).Item(2).ToString Then
                ls += 1
            End If
        End If
        If dsRes.Tables(1).Rows(11).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(11).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(11).Item(2))
            If dsRes.Tables(1).Rows(11).Item(3).ToString > dsRes.Tables(1).Rows(11).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(11).Item(3).ToString = dsRes.Tables(1).Rows(11).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(11).Item(3).ToString < dsRes.Tables(1).Rows(11).Item(2).ToString Then
                ls += 1
            End If
        End If

        ' Image index "10" for this group's first team.
        result_table(0, 0) = "10"
        result_table(0, 1) = dsGr.Tables(1).Rows(1).Item(0).ToString
        result_table(0, 2) = i.ToString
        result_table(0, 3) = m.ToString
        result_table(0, 4) = dr.ToString
        result_table(0, 5) = ls.ToString
        result_table(0, 6) = k.ToString
        result_table(0, 7) = l.ToString
        result_table(0, 8) = j.ToString

        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 1 is the second side in rows 7 and 10 and the first side in row 8.
        If dsRes.Tables(1).Rows(7).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(7).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(7).Item(2))
            If dsRes.Tables(1).Rows(7).Item(3).ToString > dsRes.Tables(1).Rows(7).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(7).Item(3).ToString = dsRes.Tables(1).Rows(7).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(7).Item(3).ToString < dsRes.Tables(1).Rows(7).Item(2).ToString Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(8).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(8).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(8).Item(3))
            If dsRes.Tables(1).Rows(8).Item(2).ToString > dsRes.Tables(1).Rows(8).Item(3).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(8).Item(2).ToString = dsRes.Tables(1).Rows(8).Item(3).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(8).Item(2).ToString < dsRes.Tables(1).Rows(8).Item(3).ToString Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(10).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(10).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(10).Item(2))
            If dsRes.Tables(1).Rows(10).Item(3).ToString > dsRes.Tables(1).Rows(10).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(10).Item(3).ToString = dsRes.Tables(1).Rows(10).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(10).Item(3).ToString < dsRes.Tables(1).Rows(10).Item(2).ToString Then
                ls += 1
            End If
        End If

        result_table(1, 0) = "9"
        result_table(1, 1) = dsGr.Tables(1).Rows(1).Item(1).ToString
        result_table(1, 2) = i.ToString
        result_table(1, 3) = m.ToString
        result_table(1, 4) = dr.ToString
        result_table(1, 5) = ls.ToString
        result_table(1, 6) = k.ToString
        result_table(1, 7) = l.ToString
        result_table(1, 8) = j.ToString

        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 2 is the first side in rows 6 and 11 and the second side in row 8.
        If dsRes.Tables(1).Rows(6).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(6).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(6).Item(3))
            If dsRes.Tables(1).Rows(6).Item(2) > dsRes.Tables(1).Rows(6).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(6).Item(2) = dsRes.Tables(1).Rows(6).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(6).Item(2) < dsRes.Tables(1).Rows(6).Item(3) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(8).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(8).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(8).Item(2))
            If dsRes.Tables(1).Rows(8).Item(3) > dsRes.Tables(1).Rows(8).Item(2) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(8).Item(3) = dsRes.Tables(1).Rows(8).Item(2) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(8).Item(3) < dsRes.Tables(1).Rows(8).Item(2) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(11).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(11).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(11).Item(3))
            If dsRes.Tables(1).Rows(11).Item(2) > dsRes.Tables(1).Rows(11).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(11).Item(2) = dsRes.Tables(1).Rows(11).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(11).Item(2) < dsRes.Tables(1).Rows(11).Item(3) Then
                ls += 1
            End If
        End If

        result_table(2, 0) = "11"
        result_table(2, 1) = dsGr.Tables(1).Rows(1).Item(2).ToString
        result_table(2, 2) = i.ToString
        result_table(2, 3) = m.ToString
        result_table(2, 4) = dr.ToString
        result_table(2, 5) = ls.ToString
        result_table(2, 6) = k.ToString
        result_table(2, 7) = l.ToString
        result_table(2, 8) = j.ToString

        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 3 is the second side in row 6 and the first side in rows 9 and 10.
        ' Together the four teams read each of rows 6-11 once per side.
        If dsRes.Tables(1).Rows(6).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(6).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(6).Item(2))
            If dsRes.Tables(1).Rows(6).Item(3) > dsRes.Tables(1).Rows(6).Item(2) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(6).Item(3) = dsRes.Tables(1).Rows(6).Item(2) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(6).Item(3) < dsRes.Tables(1).Rows(6).Item(2) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(9).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(9).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(9).Item(3))
            If dsRes.Tables(1).Rows(9).Item(2) > dsRes.Tables(1).Rows(9).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(9).Item(2) = dsRes.Tables(1).Rows(9).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(9).Item(2) < dsRes.Tables(1).Rows(9).Item(3) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(10).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(10).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(10).Item(3))
            If dsRes.Tables(1).Rows(10).Item(2) > dsRes.Tables(1).Rows(10).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(10).Item(2) = dsRes.Tables(1).Rows(10).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(10).Item(2) < dsRes.Tables(1).Rows(10).Item(3) Then
                ls += 1
            End If
        End If

        result_table(3, 0) = "8"
        result_table(3, 1) = dsGr.Tables(1).Rows(1).Item(3).ToString
        result_table(3, 2) = i.ToString
        result_table(3, 3) = m.ToString
        result_table(3, 4) = dr.ToString
        result_table(3, 5) = ls.ToString
        result_table(3, 6) = k.ToString
        result_table(3, 7) = l.ToString
        result_table(3, 8) = j.ToString

        ' Rows 6-11 fill list positions 0-5, which is why the panel handlers add 6 for this group.
        For k = 6 To 11
            t1 = dsRes.Tables(1).Rows(k).Item(4).ToString & "(" & dsRes.Tables(1).Rows(k).Item(5).ToString & ") " & dsRes.Tables(1).Rows(k).Item(0).ToString & " " & dsRes.Tables(1).Rows(k).Item(2).ToString & " - " & dsRes.Tables(1).Rows(k).Item(3).ToString & " " & dsRes.Tables(1).Rows(k).Item(1).ToString
            ListBox1.Items.Add(t1)
        Next
        Sort_Table()

        For i = 0 To 3

            item = New ListViewItem(" " & result_table(i, 1))
            ' Converted implicitly from text, as in pbGrA_Click.
            item.ImageIndex = result_table(i, 0)
            ListView1.Items.Add(item)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 2)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 3)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 4)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 5)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 6) & "-" & result_table(i, 7)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 8)
            item.SubItems.Add(subItem)

        Next

    End Sub

    ''' <summary>
    ''' Group 3: matches in rows 12-17, names in row 2 of the group table, image indexes 7, 4, 5 and
    ''' 6 in team order. Each team reads the same relative rows as in group 2, shifted by six.
    ''' </summary>
    Private Sub pbGrC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGrC.Click
        select_table = 3
        Dim i, j, k, l, m, dr, ls As Integer
        Dim item As ListViewItem
        Dim subItem As ListViewItem.ListViewSubItem
        Dim t1 As String
        ListBox1.Items.Clear()
        ListView1.Items.Clear()
        ShowGroup()
        i = 0
        m = 0
        dr = 0
        ls = 0
        k = 0
        l = 0
        j = 0
        ' Team in column 0 is the first side in row 13 and the second side in rows 15 and 17.
        If dsRes.Tables(1).Rows(13).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(13).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(13).Item(3))
            If dsRes.Tables(1).Rows(13).Item(2).ToString > dsRes.Tables(1).Rows(13).Item(3).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(13).Item(2).ToString = dsRes.Tables(1).Rows(13).Item(3).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(13).Item(2).ToString < dsRes.Tables(1).Rows(13).Item(3).ToString Then
                ls += 1
            End If
        End If
        If dsRes.Tables(1).Rows(15).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(15).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(15).Item(2))
            If dsRes.Tables(1).Rows(15).Item(3).ToString > dsRes.Tables(1).Rows(15).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(15).Item(3).ToString = dsRes.Tables(1).Rows(15).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(15).Item(3).ToString < dsRes.Tables(1).Rows(15).Item(2).ToString Then
                ls += 1
            End If
        End If
        If dsRes.Tables(1).Rows(17).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(17).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(17).Item(2))
            If dsRes.Tables(1).Rows(17).Item(3).ToString > dsRes.Tables(1).Rows(17).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(17).Item(3).ToString = dsRes.Tables(1).Rows(17).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(17).Item(3).ToString < dsRes.Tables(1).Rows(17).Item(2).ToString Then
                ls += 1
            End If
        End If

        result_table(0, 0) = "7"
        result_table(0, 1) = dsGr.Tables(1).Rows(2).Item(0).ToString
        result_table(0, 2) = i.ToString
        result_table(0, 3) = m.ToString
        result_table(0, 4) = dr.ToString
        result_table(0, 5) = ls.ToString
        result_table(0, 6) = k.ToString
        result_table(0, 7) = l.ToString
        result_table(0, 8) = j.ToString

        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 1 is the second side in rows 13 and 16 and the first side in row 14.
        If dsRes.Tables(1).Rows(13).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(13).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(13).Item(2))
            If dsRes.Tables(1).Rows(13).Item(3).ToString > dsRes.Tables(1).Rows(13).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(13).Item(3).ToString = dsRes.Tables(1).Rows(13).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(13).Item(3).ToString < dsRes.Tables(1).Rows(13).Item(2).ToString Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(14).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(14).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(14).Item(3))
            If dsRes.Tables(1).Rows(14).Item(2).ToString > dsRes.Tables(1).Rows(14).Item(3).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(14).Item(2).ToString = dsRes.Tables(1).Rows(14).Item(3).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(14).Item(2).ToString < dsRes.Tables(1).Rows(14).Item(3).ToString Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(16).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(16).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(16).Item(2))
            If dsRes.Tables(1).Rows(16).Item(3).ToString > dsRes.Tables(1).Rows(16).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(16).Item(3).ToString = dsRes.Tables(1).Rows(16).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(16).Item(3).ToString < dsRes.Tables(1).Rows(16).Item(2).ToString Then
                ls += 1
            End If
        End If

        result_table(1, 0) = "4"
        result_table(1, 1) = dsGr.Tables(1).Rows(2).Item(1).ToString
        result_table(1, 2) = i.ToString
        result_table(1, 3) = m.ToString
        result_table(1, 4) = dr.ToString
        result_table(1, 5) = ls.ToString
        result_table(1, 6) = k.ToString
        result_table(1, 7) = l.ToString
        result_table(1, 8) = j.ToString

        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 2 is the first side in rows 12 and 17 and the second side in row 14.
        If dsRes.Tables(1).Rows(12).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(12).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(12).Item(3))
            If dsRes.Tables(1).Rows(12).Item(2) > dsRes.Tables(1).Rows(12).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(12).Item(2) = dsRes.Tables(1).Rows(12).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(12).Item(2) < dsRes.Tables(1).Rows(12).Item(3) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(14).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(14).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(14).Item(2))
            If dsRes.Tables(1).Rows(14).Item(3) > dsRes.Tables(1).Rows(14).Item(2) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(14).Item(3) = dsRes.Tables(1).Rows(14).Item(2) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(14).Item(3) < dsRes.Tables(1).Rows(14).Item(2) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(17).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(17).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(17).Item(3))
            If dsRes.Tables(1).Rows(17).Item(2) > dsRes.Tables(1).Rows(17).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(17).Item(2) = dsRes.Tables(1).Rows(17).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(17).Item(2) < dsRes.Tables(1).Rows(17).Item(3) Then
                ls += 1
            End If
        End If

        result_table(2, 0) = "5"
        result_table(2, 1) = dsGr.Tables(1).Rows(2).Item(2).ToString
        result_table(2, 2) = i.ToString
        result_table(2, 3) = m.ToString
        result_table(2, 4) = dr.ToString
        result_table(2, 5) = ls.ToString
        result_table(2, 6) = k.ToString
        result_table(2, 7) = l.ToString
        result_table(2, 8) = j.ToString

        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 3 is the second side in row 12 and the first side in rows 15 and 16.
        If dsRes.Tables(1).Rows(12).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(12).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(12).Item(2))
            If dsRes.Tables(1).Rows(12).Item(3) > dsRes.Tables(1).Rows(12).Item(2) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(12).Item(3) = dsRes.Tables(1).Rows(12).Item(2) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(12).Item(3) < dsRes.Tables(1).Rows(12).Item(2) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(15).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(15).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(15).Item(3))
            If dsRes.Tables(1).Rows(15).Item(2) > dsRes.Tables(1).Rows(15).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(15).Item(2) = dsRes.Tables(1).Rows(15).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(15).Item(2) < dsRes.Tables(1).Rows(15).Item(3) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(16).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(16).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(16).Item(3))
            If dsRes.Tables(1).Rows(16).Item(2) > dsRes.Tables(1).Rows(16).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(16).Item(2) = dsRes.Tables(1).Rows(16).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(16).Item(2) < dsRes.Tables(1).Rows(16).Item(3) Then
                ls += 1
            End If
        End If

        result_table(3, 0) = "6"
        result_table(3, 1) = dsGr.Tables(1).Rows(2).Item(3).ToString
        result_table(3, 2) = i.ToString
        result_table(3, 3) = m.ToString
        result_table(3, 4) = dr.ToString
        result_table(3, 5) = ls.ToString
        result_table(3, 6) = k.ToString
        result_table(3, 7) = l.ToString
        result_table(3, 8) = j.ToString

        ' Rows 12-17 become list positions 0-5, matching the offset of 12 used by the panel
        ' handlers.
        For k = 12 To 17
            t1 = dsRes.Tables(1).Rows(k).Item(4).ToString & "(" & dsRes.Tables(1).Rows(k).Item(5).ToString & ") " & dsRes.Tables(1).Rows(k).Item(0).ToString & " " & dsRes.Tables(1).Rows(k).Item(2).ToString & " - " & dsRes.Tables(1).Rows(k).Item(3).ToString & " " & dsRes.Tables(1).Rows(k).Item(1).ToString
            ListBox1.Items.Add(t1)
        Next
        Sort_Table()

        For i = 0 To 3

            item = New ListViewItem(" " & result_table(i, 1))
            item.ImageIndex = result_table(i, 0)
            ListView1.Items.Add(item)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 2)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 3)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 4)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 5)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 6) & "-" & result_table(i, 7)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 8)
            item.SubItems.Add(subItem)

        Next
    End Sub

    ''' <summary>
    ''' Group 4: matches in rows 18-23, names in row 3 of the group table, image indexes 12, 14, 13
    ''' and 15 in team order. Its row layout differs from both group 1 and groups 2 and 3.
    ''' </summary>
    Private Sub pbGrD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGrD.Click
        select_table = 4
        Dim i, j, k, l, m, dr, ls As Integer
        Dim item As ListViewItem
        Dim subItem As ListViewItem.ListViewSubItem
        Dim t1 As String
        ListBox1.Items.Clear()
        ListView1.Items.Clear()
        ShowGroup()
        i = 0
        m = 0
        dr = 0
        ls = 0
        k = 0
        l = 0
        j = 0
        ' Team in column 0 is the first side in row 18 and the second side in rows 21 and 23.
        If dsRes.Tables(1).Rows(18).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(18).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(18).Item(3))
            If dsRes.Tables(1).Rows(18).Item(2).ToString > dsRes.Tables(1).Rows(18).Item(3).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(18).Item(2).ToString = dsRes.Tables(1).Rows(18).Item(3).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(18).Item(2).ToString < dsRes.Tables(1).Rows(18).Item(3).ToString Then
                ls += 1
            End If
        End If
        If dsRes.Tables(1).Rows(21).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(21).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(21).Item(2))
            If dsRes.Tables(1).Rows(21).Item(3).ToString > dsRes.Tables(1).Rows(21).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(21).Item(3).ToString = dsRes.Tables(1).Rows(21).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(21).Item(3).ToString < dsRes.Tables(1).Rows(21).Item(2).ToString Then
                ls += 1
            End If
        End If
        If dsRes.Tables(1).Rows(23).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(23).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(23).Item(2))
            If dsRes.Tables(1).Rows(23).Item(3).ToString > dsRes.Tables(1).Rows(23).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(23).Item(3).ToString = dsRes.Tables(1).Rows(23).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(23).Item(3).ToString < dsRes.Tables(1).Rows(23).Item(2).ToString Then
                ls += 1
            End If
        End If

        result_table(0, 0) = "12"
        result_table(0, 1) = dsGr.Tables(1).Rows(3).Item(0).ToString
        result_table(0, 2) = i.ToString
        result_table(0, 3) = m.ToString
        result_table(0, 4) = dr.ToString
        result_table(0, 5) = ls.ToString
        result_table(0, 6) = k.ToString
        result_table(0, 7) = l.ToString
        result_table(0, 8) = j.ToString

        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 1 is the second side in rows 18 and 22 and the first side in row 20.
        If dsRes.Tables(1).Rows(18).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(18).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(18).Item(2))
            If dsRes.Tables(1).Rows(18).Item(3).ToString > dsRes.Tables(1).Rows(18).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(18).Item(3).ToString = dsRes.Tables(1).Rows(18).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(18).Item(3).ToString < dsRes.Tables(1).Rows(18).Item(2).ToString Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(20).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(20).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(20).Item(3))
            If dsRes.Tables(1).Rows(20).Item(2).ToString > dsRes.Tables(1).Rows(20).Item(3).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(20).Item(2).ToString = dsRes.Tables(1).Rows(20).Item(3).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(20).Item(2).ToString < dsRes.Tables(1).Rows(20).Item(3).ToString Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(22).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(22).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(22).Item(2))
            If dsRes.Tables(1).Rows(22).Item(3).ToString > dsRes.Tables(1).Rows(22).Item(2).ToString Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(22).Item(3).ToString = dsRes.Tables(1).Rows(22).Item(2).ToString Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(22).Item(3).ToString < dsRes.Tables(1).Rows(22).Item(2).ToString Then
                ls += 1
            End If
        End If

        result_table(1, 0) = "14"
        result_table(1, 1) = dsGr.Tables(1).Rows(3).Item(1).ToString
        result_table(1, 2) = i.ToString
        result_table(1, 3) = m.ToString
        result_table(1, 4) = dr.ToString
        result_table(1, 5) = ls.ToString
        result_table(1, 6) = k.ToString
        result_table(1, 7) = l.ToString
        result_table(1, 8) = j.ToString

        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 2 is the first side in rows 19 and 23 and the second side in row 20.
        If dsRes.Tables(1).Rows(19).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(19).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(19).Item(3))
            If dsRes.Tables(1).Rows(19).Item(2) > dsRes.Tables(1).Rows(19).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(19).Item(2) = dsRes.Tables(1).Rows(19).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(19).Item(2) < dsRes.Tables(1).Rows(19).Item(3) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(20).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(20).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(20).Item(2))
            If dsRes.Tables(1).Rows(20).Item(3) > dsRes.Tables(1).Rows(20).Item(2) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(20).Item(3) = dsRes.Tables(1).Rows(20).Item(2) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(20).Item(3) < dsRes.Tables(1).Rows(20).Item(2) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(23).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(23).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(23).Item(3))
            If dsRes.Tables(1).Rows(23).Item(2) > dsRes.Tables(1).Rows(23).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(23).Item(2) = dsRes.Tables(1).Rows(23).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(23).Item(2) < dsRes.Tables(1).Rows(23).Item(3) Then
                ls += 1
            End If
        End If

        result_table(2, 0) = "13"
        result_table(2, 1) = dsGr.Tables(1).Rows(3).Item(2).ToString
        result_table(2, 2) = i.ToString
        result_table(2, 3) = m.ToString
        result_table(2, 4) = dr.ToString
        result_table(2, 5) = ls.ToString
        result_table(2, 6) = k.ToString
        result_table(2, 7) = l.ToString
        result_table(2, 8) = j.ToString

        i = 0
        m = 0
        dr = 0
        ls = 0
        j = 0
        k = 0
        l = 0

        ' Team in column 3 is the second side in row 19 and the first side in rows 21 and 22.
        If dsRes.Tables(1).Rows(19).Item(3).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(19).Item(3))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(19).Item(2))
            If dsRes.Tables(1).Rows(19).Item(3) > dsRes.Tables(1).Rows(19).Item(2) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(19).Item(3) = dsRes.Tables(1).Rows(19).Item(2) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(19).Item(3) < dsRes.Tables(1).Rows(19).Item(2) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(21).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(21).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(21).Item(3))
            If dsRes.Tables(1).Rows(21).Item(2) > dsRes.Tables(1).Rows(21).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(21).Item(2) = dsRes.Tables(1).Rows(21).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(21).Item(2) < dsRes.Tables(1).Rows(21).Item(3) Then
                ls += 1
            End If
        End If

        If dsRes.Tables(1).Rows(22).Item(2).ToString <> "..." Then
            i += 1
            k += Convert.ToInt32(dsRes.Tables(1).Rows(22).Item(2))
            l += Convert.ToInt32(dsRes.Tables(1).Rows(22).Item(3))
            If dsRes.Tables(1).Rows(22).Item(2) > dsRes.Tables(1).Rows(22).Item(3) Then
                m += 1
                j += 3
            End If
            If dsRes.Tables(1).Rows(22).Item(2) = dsRes.Tables(1).Rows(22).Item(3) Then
                dr += 1
                j += 1
            End If
            If dsRes.Tables(1).Rows(22).Item(2) < dsRes.Tables(1).Rows(22).Item(3) Then
                ls += 1
            End If
        End If

        result_table(3, 0) = "15"
        result_table(3, 1) = dsGr.Tables(1).Rows(3).Item(3).ToString
        result_table(3, 2) = i.ToString
        result_table(3, 3) = m.ToString
        result_table(3, 4) = dr.ToString
        result_table(3, 5) = ls.ToString
        result_table(3, 6) = k.ToString
        result_table(3, 7) = l.ToString
        result_table(3, 8) = j.ToString

        ' Rows 18-23 become list positions 0-5, matching the offset of 18 used by the panel
        ' handlers.
        For k = 18 To 23
            t1 = dsRes.Tables(1).Rows(k).Item(4).ToString & "(" & dsRes.Tables(1).Rows(k).Item(5).ToString & ") " & dsRes.Tables(1).Rows(k).Item(0).ToString & " " & dsRes.Tables(1).Rows(k).Item(2).ToString & " - " & dsRes.Tables(1).Rows(k).Item(3).ToString & " " & dsRes.Tables(1).Rows(k).Item(1).ToString
            ListBox1.Items.Add(t1)
        Next
        Sort_Table()

        For i = 0 To 3

            item = New ListViewItem(" " & result_table(i, 1))
            item.ImageIndex = result_table(i, 0)
            ListView1.Items.Add(item)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 2)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 3)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 4)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 5)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 6) & "-" & result_table(i, 7)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem
            subItem.Text = result_table(i, 8)
            item.SubItems.Add(subItem)

        Next
    End Sub

    ''' <summary>
    ''' Keeps Label5 in step with the first spinner as the user changes it. btnChange_Click also
    ''' sets the label directly, because no event fires when the value is already 0.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Label5.Text = NumericUpDown1.Value.ToString
    End Sub

    ''' <summary>
    ''' Keeps Label6 in step with the second spinner in the same way.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Label6.Text = NumericUpDown2.Value.ToString
    End Sub
End Class
