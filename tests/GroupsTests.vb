Imports System.Xml.Linq

''' <summary>
''' Every test installs the shipped data files through ShippedData first, so tables are built from
''' the same fixtures and results each run, and anything saved is undone at End Using.
''' </summary>
Public Class GroupsTests

    ''' <summary>
    ''' Flattens each ListView row into its cell texts, trimmed and joined by single spaces; for
    ''' example, Portugal 3 2 0 1 4-2 6 is two wins and a loss for 6 points.
    ''' </summary>
    Private Shared Function Table(ByVal groups As frmGroups) As String()
        Return groups.ListView1.Items.Cast(Of ListViewItem).Select(Function(item) String.Join(" ", item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text.Trim()))).ToArray()
    End Function

    <Fact>
    Sub OpeningAGroupListsItsFixturesAndItsTable()
        Using data As New ShippedData, main As New Form1
            main.Show()
            WhileOpen(Of frmGroups)(AddressOf main.btnGroups.PerformClick,
                Sub(groups)
                    Assert.True(groups.pbGrA.Visible)
                    ' Clicking the group picture swaps it for that group's fixtures and table, and
                    ' Button1 swaps back.
                    Click(groups.pbGrA)
                    Assert.False(groups.pbGrA.Visible)
                    Assert.Equal(6, groups.ListBox1.Items.Count)
                    Assert.Equal("12/06(17:00) Portugal 1 - 2 Greece", groups.ListBox1.Items(0))
                    Assert.Equal({"Portugal 3 2 0 1 4-2 6", "Greece 3 1 1 1 4-4 4", "Spain 3 1 1 1 2-2 4", "Russia 3 1 0 2 2-4 3"}, Table(groups))
                    ' The indexes are not 0 to 3 in row order, so each image follows its team when
                    ' the table is sorted.
                    Assert.Equal({1, 0, 3, 2}, groups.ListView1.Items.Cast(Of ListViewItem).Select(Function(item) item.ImageIndex))
                    groups.Button1.PerformClick()
                    Assert.True(groups.pbGrA.Visible)
                    Assert.False(groups.ListBox1.Visible)
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub EachGroupSumsItsOwnFixturesAndSortsByPointsThenGoalDifference()
        Using data As New ShippedData, groups As New frmGroups
            groups.Show()
            Click(groups.pbGrB)
            Assert.Equal("13/06(17:00) Switz 0 - 0 Croatia", groups.ListBox1.Items(0))
            Assert.Equal({"France 3 2 1 0 7-4 7", "England 3 2 0 1 8-4 6", "Croatia 3 0 2 1 4-6 2", "Switz 3 0 1 2 1-6 1"}, Table(groups))
            Click(groups.pbGrC)
            ' All three leaders have 5 points, so goal difference decides the order: Sweden +5,
            ' Denmark +2, Italy +1.
            Assert.Equal({"Sweden 3 1 2 0 8-3 5", "Denmark 3 1 2 0 4-2 5", "Italy 3 1 2 0 3-2 5", "Bulgaria 3 0 0 3 1-9 0"}, Table(groups))
            Click(groups.pbGrD)
            Assert.Equal("23/06(19:45) Germany 1 - 2 Czech R.", groups.ListBox1.Items(5))
            Assert.Equal({"Czech R. 3 3 0 0 7-4 9", "Holland 3 1 1 1 6-4 4", "Germany 3 0 2 1 2-3 2", "Latvia 3 0 1 2 1-5 1"}, Table(groups))
            ' Group D's teams take indexes 12 to 15, not group A's 0 to 3.
            Assert.Equal({12, 15, 13, 14}, groups.ListView1.Items.Cast(Of ListViewItem).Select(Function(item) item.ImageIndex))
        End Using
    End Sub

    <Fact>
    Sub AMatchWithoutAScoreCountsAsUnplayed()
        Using data As New ShippedData
            ' The installed results file is edited before the form is created, so the form loads
            ' the edited match.
            Dim results = XDocument.Load(frmGroups.res_xml)
            Dim first = results.Root.Element("results").Element("match")
            first.Element("homegoals").Value = "..."
            first.Element("awaygoals").Value = "..."
            results.Save(frmGroups.res_xml)
            Using groups As New frmGroups
                groups.Show()
                Click(groups.pbGrA)
                ' With ... for both goals the match stays listed but counts for neither side:
                ' Portugal drops to 2 played and 3-0, and Greece loses its 2-1 win, falling to 2-3
                ' and 1 point, below Russia.
                Assert.Equal("12/06(17:00) Portugal ... - ... Greece", groups.ListBox1.Items(0))
                Assert.Equal({"Portugal 2 2 0 0 3-0 6", "Spain 3 1 1 1 2-2 4", "Russia 3 1 0 2 2-4 3", "Greece 2 0 1 1 2-3 1"}, Table(groups))
            End Using
        End Using
    End Sub

    <Fact>
    Sub ShowingAMatchGivesBothScoresAndWritesNothing()
        Using data As New ShippedData, groups As New frmGroups
            groups.Show()
            Click(groups.pbGrA)
            groups.ListBox1.SelectedIndex = 0
            ' Show puts each side's score in its own label, leaves the note read-only and hides
            ' the score counter.
            groups.btnShow.PerformClick()
            Assert.Equal("Portugal - 1", groups.Label1.Text)
            Assert.Equal("Greece - 2", groups.Label2.Text)
            Assert.True(groups.TextBox1.ReadOnly)
            Assert.False(groups.NumericUpDown1.Visible)
            Assert.NotNull(groups.PictureBox2.Image)
            Assert.NotNull(groups.PictureBox3.Image)
            groups.btnOK.PerformClick()
            Assert.False(groups.Label1.Visible)
            ' Byte equality with the shipped copy shows that Show followed by OK saves nothing.
            Assert.Equal(File.ReadAllBytes(ShippedData.Shipped(frmGroups.res_xml)), File.ReadAllBytes(frmGroups.res_xml))
        End Using
    End Sub

    <Fact>
    Sub ChangingAResultSavesItAndRebuildsTheGroup()
        Using data As New ShippedData
            Using groups As New frmGroups
                groups.Show()
                Click(groups.pbGrA)
                groups.ListBox1.SelectedIndex = 1
                groups.btnChange.PerformClick()
                Assert.Equal("Spain - Russia", groups.Label4.Text)
                groups.NumericUpDown2.Value = 5
                groups.btnCancel.PerformClick()
                ' Cancel after changing a score leaves the file exactly as shipped.
                Assert.Equal(File.ReadAllBytes(ShippedData.Shipped(frmGroups.res_xml)), File.ReadAllBytes(frmGroups.res_xml))

                groups.btnChange.PerformClick()
                groups.NumericUpDown1.Value = 0
                groups.NumericUpDown2.Value = 4
                groups.TextBox1.Text = "Replayed"
                groups.btnOK.PerformClick()
                ' Spain 1-0 Russia becomes 0-4, so Russia goes from 2-4 and 3 points to 6-3 and 6,
                ' and Spain falls from 2-2 and 4 points to 1-6 and 1.
                Assert.Equal("12/06(19:45) Spain 0 - 4 Russia", groups.ListBox1.Items(1))
                ' Level on points with Portugal, Russia goes top on goal difference.
                Assert.Equal({"Russia 3 2 0 1 6-3 6", "Portugal 3 2 0 1 4-2 6", "Greece 3 1 1 1 4-4 4", "Spain 3 0 1 2 1-6 1"}, Table(groups))
                ' With the selection that clearing the list takes away, Show keeps the last chosen match.
                groups.ListBox1.SelectedIndex = 1
                groups.ListBox1.SelectedIndex = -1
                groups.btnShow.PerformClick()
                ' The label carries the saved 0, so Show reads the rebuilt data.
                Assert.Equal("Spain - 0", groups.Label1.Text)
            End Using
            ' A fresh form can learn only from the file, so finding the new score and the note
            ' here shows both were written.
            Using again As New frmGroups
                again.Show()
                Click(again.pbGrA)
                Assert.Equal("12/06(19:45) Spain 0 - 4 Russia", again.ListBox1.Items(1))
                again.ListBox1.SelectedIndex = 1
                again.btnShow.PerformClick()
                Assert.Equal("Replayed", again.TextBox1.Text)
            End Using
        End Using
    End Sub

End Class
