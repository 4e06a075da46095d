''' <summary>
''' Checks the knockout screen against the shipped play-off file: its seven entries, how selecting
''' or showing a match fills the labels, and how Change edits one. Show and Cancel are checked by
''' comparing the file byte for byte with the shipped copy. A saved change is checked by opening a
''' second form that can learn it only from the file. Each test wraps its work in ShippedData, so
''' edits are undone afterwards.
''' </summary>
Public Class PlayOffTests

    <Fact>
    Sub ListsTheSevenMatchesAndShowsTheSelectedOne()
        Using data As New ShippedData, main As New Form1
            main.Show()
            WhileOpen(Of frmPlayOff)(AddressOf main.btnPlayOff.PerformClick,
                Sub(playOff)
                    Assert.Equal(7, playOff.ListBox1.Items.Count)
                    Assert.Equal("QF1: Portugal 2 - 2 England", playOff.ListBox1.Items(0))
                    Assert.Equal("Final: Portugal 0 - 1 Greece", playOff.ListBox1.Items(6))
                    playOff.ListBox1.SelectedIndex = 2
                    ' Selecting an entry by itself sets the venue and date on two lines and the
                    ' score in bold.
                    Assert.Equal("Algarve (Faro)" & vbCrLf & "26/06 - 19:45", playOff.Label1.Text)
                    Assert.Equal("Sweden 0 - 0 Holland", playOff.Label2.Text)
                    Assert.True(playOff.Label2.Font.Bold)
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub ShowingAMatchIsReadOnlyAndWritesNothing()
        Using data As New ShippedData, playOff As New frmPlayOff
            playOff.Show()
            ' Show opens index 5, the second semi-final, in the panel, with the note read-only and
            ' the combo box hidden.
            playOff.ListBox1.SelectedIndex = 5
            playOff.btnShow.PerformClick()
            Assert.True(playOff.Panel1.Visible)
            Assert.Equal("SF2, Dragao (Porto)" & vbCrLf & "01/07 - 19:45", playOff.Label3.Text)
            Assert.Equal("Greece 1 - 0 Czech R.", playOff.Label5.Text)
            Assert.Equal("Silver goal in extra time", playOff.TextBox1.Text)
            Assert.True(playOff.TextBox1.ReadOnly)
            Assert.False(playOff.ComboBox1.Visible)
            playOff.btnOK.PerformClick()
            Assert.False(playOff.Panel1.Visible)
            Assert.Equal(File.ReadAllBytes(ShippedData.Shipped(frmPlayOff.playoff_xml)), File.ReadAllBytes(frmPlayOff.playoff_xml))
        End Using
    End Sub

    <Fact>
    Sub ChangingAMatchSavesItAndRebuildsTheList()
        Using data As New ShippedData
            Using playOff As New frmPlayOff
                playOff.Show()
                playOff.ListBox1.SelectedIndex = 1
                playOff.btnChange.PerformClick()
                ' Change starts with an empty combo box and an editable note.
                Assert.Equal("", playOff.ComboBox1.Text)
                Assert.False(playOff.TextBox1.ReadOnly)
                playOff.ComboBox1.SelectedItem = "Spain"
                playOff.btnCancel.PerformClick()
                ' Cancel after picking Spain leaves the entry as it was.
                Assert.Equal("QF2: France 0 - 1 Greece", playOff.ListBox1.Items(1))

                playOff.btnChange.PerformClick()
                playOff.ComboBox1.SelectedItem = "France"
                playOff.ComboBox2.SelectedItem = "Greece"
                playOff.NumericUpDown1.Value = 2
                playOff.NumericUpDown2.Value = 2
                ' Label5 follows the combo boxes and counters before OK, showing the score that OK
                ' then saves.
                Assert.Equal("France 2 - 2 Greece", playOff.Label5.Text)
                playOff.TextBox1.Text = "Replayed"
                playOff.btnOK.PerformClick()
                Assert.False(playOff.Panel1.Visible)
                Assert.Equal("QF2: France 2 - 2 Greece", playOff.ListBox1.Items(1))
                ' The selection that clearing the list takes away leaves the shown match as it is.
                playOff.ListBox1.SelectedIndex = -1
                Assert.Equal("Portugal 2 - 2 England", playOff.Label2.Text)
            End Using
            Using again As New frmPlayOff
                again.Show()
                ' A new form shows the 2-2 and the note, so OK wrote both to the file.
                Assert.Equal("QF2: France 2 - 2 Greece", again.ListBox1.Items(1))
                again.ListBox1.SelectedIndex = 1
                again.btnShow.PerformClick()
                Assert.Equal("Replayed", again.TextBox1.Text)
            End Using
        End Using
    End Sub

End Class
