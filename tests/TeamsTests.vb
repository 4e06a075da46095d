Imports System.Xml.Linq

''' <summary>
''' Compares the squad shown on screen with the squad read directly from the shipped teams file.
''' </summary>
Public Class TeamsTests

    <Fact>
    Sub SelectingATeamListsItsSquadFromTheFile()
        Using data As New ShippedData, main As New Form1
            main.Show()
            Dim teams = XDocument.Load(ShippedData.Shipped(frmTeams.xml_teams)).Root.Element("teams").Elements("team").ToList()
            WhileOpen(Of frmTeams)(AddressOf main.btnTeams.PerformClick,
                Sub(screen)
                    Assert.Equal("Greece", screen.ListBox1.Text)
                    ' Greece is selected on opening, with 23 players listed.
                    Assert.Equal(23, screen.ListView1.Items.Count)
                    screen.ListBox1.SelectedIndex = 9
                    Dim rows = screen.ListView1.Items.Cast(Of ListViewItem).Select(Function(item) String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
                    ' For players 1 to 23, this joins the tenth team's n, p and s elements with |
                    ' to match a ListView row, and index 9 matches the selection made above.
                    Dim squad = Enumerable.Range(1, 23).Select(Function(i) String.Join("|", {"n", "p", "s"}.Select(Function(c) teams(9).Element(c & i).Value))).ToArray()
                    Assert.Equal(squad, rows)
                    Assert.Equal("1|David James|GK", rows(0))
                End Sub)
        End Using
    End Sub

End Class
