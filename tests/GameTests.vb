' One test a job of the game, each driving Form1 as a player does.
Public Class GameTests

    ' The program's start, with access to the main form it makes.
    Private Class Launch
        Inherits Global.WindowsApplication1.My.MyApplication

        ''' <summary>
        ''' Calls the application's own OnCreateMainForm, which fills MainForm, so the test gets the
        ''' same Form1 the program starts with but never runs the application's message loop.
        ''' </summary>
        Friend Function CreateMainForm() As Form1
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub StartOpensForm1OnTheTitleScreen()
        ' Using disposes the form when the test ends, whether its asserts pass or throw.
        Using f = New Launch().CreateMainForm()
            f.Show()
            Assert.True(f.PictureBox1.Visible AndAlso f.PictureBox1.Image IsNot Nothing)
            Assert.Equal({"Vs. Computer", "Two Player Game"}, {f.Player1.Text, f.Player2.Text})
            Assert.True(f.Player1.Visible AndAlso f.Player2.Visible AndAlso Not f.Race1.Visible)
            ' PlayerSettings keeps each mode passed to setMode, so this reads back that the form
            ' turned looping on at start.
            Assert.True(f.AxWindowsMediaPlayer1.settings.Modes("loop"))
        End Using
    End Sub

    <Fact>
    Public Sub PicksShowTheirDescriptionsAndPlayerTwosAreMirrored()
        Using f = Open()
            TwoPlayer(f, "Dwarf Monk")
            ' After Ann's one pick, her first hero shows on the left, while the enemy side still
            ' holds its single-space text.
            Assert.Equal({"Dwarf", "Monk", " ", " "}, {f.Hero1a.Text, f.Hero1b.Text, f.EnRace.Text, f.Enclass.Text})
            Pick(f, "Elf Cleric")
            Assert.StartsWith("Elves", f.RaceDes1.Text)
            Assert.StartsWith("Holy warriors", f.Classdes1.Text)
            ' Clearing the race list leaves the shown hero as it was, so the labels keep the last
            ' pick rather than following the list.
            f.Race1.ClearSelected()
            Assert.Equal({"Elf", "Cleric"}, {f.Hero1a.Text, f.Hero1b.Text})
            ' These two clicks confirm Ann's second and third heroes, so the pick that follows is
            ' Bob's and lands on the enemy side.
            f.ready2.PerformClick()
            f.ready2.PerformClick()
            Pick(f, "Naga Lich")
            Assert.Equal({"Naga", "Lich"}, {f.EnRace.Text, f.Enclass.Text})
        End Using
    End Sub

    <Fact>
    Public Sub VsComputerStoresThreeHeroesAndStartsTheBattle()
        Using f = Open()
            f.Player1.PerformClick()
            Assert.True(f.Race1.Visible AndAlso f.Class1.Visible AndAlso f.Start.Visible)
            VsComputer(f, "Orc Warrior", "Troll Wizard", "Human Cleric")
            Assert.Equal({"Orc", "Warrior", "Troll", "Wizard", "Human", "Cleric"},
                         {f.Label3.Text, f.Label4.Text, f.Label5.Text, f.Label6.Text, f.Label7.Text, f.Label8.Text})
            ' Orc Warrior works out as race 17 plus class 1 for life 18, and race 6 plus class 2
            ' for power 8.
            Assert.Equal({"Orc", "Warrior", "18", "8"}, {f.Hero1a.Text, f.Hero1b.Text, f.Life.Text, f.power.Text})
            ' The enemy team is random, so its first fighter is checked only against the sums for
            ' its own race and class.
            AssertFresh(f.EnRace, f.Enclass, f.Enlife, f.Enpower)
            Assert.True(f.EnRace.Visible AndAlso f.at1.Visible AndAlso Not f.Race1.Visible AndAlso Not f.Start.Visible)
            Assert.EndsWith("GSDD_BossBattle.mid", f.AxWindowsMediaPlayer1.URL)
        End Using
    End Sub

    ' The enemy's pick is random: rounds are played until a tie, a win and a loss have each been
    ' seen, and each is checked against the pick that was made.
    <Fact>
    Public Sub VsComputerRoundsGoByTheEnemysPick()
        Using f = Open()
            VsComputer(f, "Human Cleric", "Human Cleric", "Human Cleric")
            Dim seen As New HashSet(Of String)
            ' Each round resets both lives and the enemy, so it always starts at 50 against 50
            ' with enemy power 9. Sixty rounds leave little chance that one of the three picks
            ' never comes up.
            For i = 1 To 60
                If seen.Count = 3 Then Exit For
                f.EnRace.Text = "Ogre"
                f.Enclass.Text = "Warrior"
                f.Life.Text = "50"
                f.Enlife.Text = "50"
                f.Enpower.Text = "9"
                Round(f, f.at1)
                ' Label2 holds the computer's pick against Rock. With 1 the round ties: the Cleric
                ' heals 3 to 53 and the Ogre trips for 3 to 47. With 2 Rock loses, and power 9
                ' takes Life to 41. With 3 Rock wins, and the Human Cleric's power 5 takes Enlife
                ' to 45.
                Dim expected = If(f.Label2.Text = "1", "53 47", If(f.Label2.Text = "2", "41 50", "50 45"))
                Assert.Equal(expected, f.Life.Text & " " & f.Enlife.Text)
                Assert.EndsWith("You may begin the next round when ready.", f.Feed.Text)
                Assert.True(f.at1.Visible AndAlso f.at2.Visible AndAlso f.at3.Visible)
                seen.Add(f.Label2.Text)
            Next
            Assert.Equal(3, seen.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TwoPlayerTeamsAreNamedPickedAndStartTheBattle()
        Using f = Open()
            ' Positions are read before Two Player moves anything, for the shift checks that
            ' follow.
            Dim listLeft = f.Race1.Left
            Dim descriptionLeft = f.RaceDes1.Left
            f.Player2.PerformClick()
            Assert.True(f.TextBox1.Visible AndAlso f.TextBox2.Visible AndAlso Not f.Race1.Visible)
            Assert.Equal("We're ready.", f.Player2.Text)
            TwoPlayer(f, "Orc Warrior", "Elf Monk", "Human Cleric")
            Assert.Equal("Bob, choose your first character.", f.ready2.Text)
            ' While Bob picks, the list and its description sit 400 to the right; they are checked
            ' back in place once the battle starts.
            Assert.Equal({listLeft + 400, descriptionLeft + 400}, {f.Race1.Left, f.RaceDes1.Left})
            For Each hero In {"Troll Wizard", "Naga Lich", "Ogre Paladin"}
                Pick(f, hero)
                f.ready2.PerformClick()
            Next
            Assert.Equal({"Orc", "Warrior", "Elf", "Monk", "Human", "Cleric", "Troll", "Wizard", "Naga", "Lich", "Ogre", "Paladin"},
                         {f.Label3.Text, f.Label4.Text, f.Label5.Text, f.Label6.Text, f.Label7.Text, f.Label8.Text,
                          f.Label9.Text, f.Label10.Text, f.Label11.Text, f.Label12.Text, f.Label13.Text, f.Label14.Text})
            Assert.Equal({"Orc", "Warrior", "18", "8"}, {f.Hero1a.Text, f.Hero1b.Text, f.Life.Text, f.power.Text})
            ' Troll Wizard: 10 minus 2 gives life 8, and 5 minus 3 gives power 2.
            Assert.Equal({"Troll", "Wizard", "8", "2"}, {f.EnRace.Text, f.Enclass.Text, f.Enlife.Text, f.Enpower.Text})
            Assert.Equal("The fight is about to begin. Ann picks first.", f.Feed.Text)
            Assert.Equal({listLeft, descriptionLeft}, {f.Race1.Left, f.RaceDes1.Left})
            Assert.True(f.at4.Visible AndAlso Not f.ready2.Visible AndAlso Not f.Race1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TwoPlayerRoundsTakeBothPicksInTurn()
        Using f = Open()
            TwoPlayer(f, "Human Warrior", "Human Warrior", "Human Warrior", "Human Warrior", "Human Warrior", "Human Warrior")
            Dim buttonLeft = f.at1.Left
            f.at1.PerformClick()
            Assert.Equal("Bob, your turn.", f.Feed.Text)
            ' For Bob's turn the attack buttons move 500 to the right, and they return when the
            ' round ends.
            Assert.Equal(buttonLeft + 500, f.at1.Left)
            f.at3.PerformClick()
            ' Timer4 running marks the point where both picks are shown but no damage has landed
            ' yet.
            PumpUntil(Function() f.Timer4.Enabled)
            Assert.Equal("Ann picked Rock. Bob picked Scissors.", f.Feed.Text)
            PumpUntil(Function() f.at1.Visible)
            ' Human Warriors have 21 life and 7 power. Ann's Rock beats Scissors, so Bob drops
            ' from 21 to 14 and Ann keeps 21.
            Assert.Equal({"21", "14"}, {f.Life.Text, f.Enlife.Text})
            Assert.Equal("Combat Ends. Ann, you may begin the next round when ready.", f.Feed.Text)
            Assert.True(f.at4.Visible AndAlso f.at1.Left = buttonLeft)
            Round(f, f.at4, f.at4)
            ' Label1 and Label2 keep the two picks, one digit each from 1 to 3.
            Assert.Contains(f.Label1.Text & f.Label2.Text, {"11", "12", "13", "21", "22", "23", "31", "32", "33"})
        End Using
    End Sub

    <Fact>
    Public Sub RestartReturnsToTheTitleAndBothModesPlayAgain()
        Using f = Open()
            VsComputer(f, "Human Warrior", "Human Warrior", "Human Warrior")
            ' Marking the second slot dead leaves the fighter on the field as the team's last, so
            ' the poisoned one at 2 ends the game in a loss.
            f.Label5.Text = "Dead"
            SetFighters(f, 2, 100)
            Round(f, f.at1)
            f.Restart.PerformClick()
            Assert.True(f.PictureBox1.Visible AndAlso f.Player1.Visible AndAlso f.Player2.Visible)
            Assert.False(f.Restart.Visible OrElse f.Feed.Visible OrElse f.EnRace.Visible OrElse f.Life.Visible)
            ' After Restart, Player2 shows its title text again, and TwoPlayer checks that text
            ' before clicking.
            TwoPlayer(f, "Human Warrior", "Human Warrior", "Human Warrior", "Human Warrior", "Human Warrior", "Human Warrior")
            ' Label11 is Bob's second slot, so his poisoned fighter at 2 is his last.
            f.Label11.Text = "Dead"
            SetFighters(f, 100, 2)
            Round(f, f.at1, f.at1)
            Assert.EndsWith("Bob's team is dead. They've lost...", f.Feed.Text)
            f.Restart.PerformClick()
            ' A third game checks that Vs. Computer still plays an ordinary round after two
            ' restarts.
            VsComputer(f, "Human Warrior", "Human Warrior", "Human Warrior")
            SetFighters(f, 50, 50)
            Round(f, f.at1)
            Assert.EndsWith("You may begin the next round when ready.", f.Feed.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MusicFollowsTheBattle()
        Using f = Open()
            VsComputer(f, "Human Warrior", "Human Warrior", "Human Warrior")
            Assert.EndsWith("GSDD_BossBattle.mid", f.AxWindowsMediaPlayer1.URL)
            ' The player's fighter dying sets one track, the enemy's dying sets another, and the
            ' enemy's last fighter dying sets the winning track.
            SetFighters(f, 2, 100)
            Round(f, f.at1)
            Assert.EndsWith("ps1/bat.mid", f.AxWindowsMediaPlayer1.URL)
            SetFighters(f, 100, 2)
            Round(f, f.at1)
            Assert.EndsWith("Battle_in_the_Dungeon_2.mid", f.AxWindowsMediaPlayer1.URL)
            f.Label11.Text = "Dead"
            SetFighters(f, 100, 2)
            Round(f, f.at1)
            Assert.EndsWith("ff7-AGreatSuccess.mid", f.AxWindowsMediaPlayer1.URL)
            f.Restart.PerformClick()
            ' Restart brings back the title track.
            Assert.EndsWith("Introgm.mid", f.AxWindowsMediaPlayer1.URL)
        End Using
    End Sub
End Class
