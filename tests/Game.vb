' Drives Form1 as a player does: shows it, picks list items, clicks its buttons and pumps its
' messages, so that the form's own timers play each round out. Mono's WinForms and fonts are
' not safe for forms on several threads at once, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Game

    ' Base life and power of each race, and what each class adds to them.
    Private ReadOnly Races As New Dictionary(Of String, Integer()) From {
        {"Human", {20, 5}}, {"Vampire", {15, 4}}, {"Dwarf", {25, 4}}, {"Orc", {17, 6}}, {"Ogre", {30, 7}},
        {"Elf", {15, 5}}, {"Darkspawn", {21, 6}}, {"Merfolk", {18, 4}}, {"Troll", {10, 5}}, {"Naga", {15, 5}}}
    Private ReadOnly Classes As New Dictionary(Of String, Integer()) From {
        {"Cleric", {0, 0}}, {"Warrior", {1, 2}}, {"Assasin", {0, 0}}, {"Paladin", {5, 0}}, {"Wizard", {-2, -3}},
        {"Lich", {-1, 0}}, {"Archer", {0, 0}}, {"Druid", {1, 0}}, {"Spellsword", {0, 1}}, {"Monk", {0, 1}}}

    ' A new, shown Form1 whose round timers fire at once.
    Friend Function Open() As Form1
        Dim f As New Form1()
        f.Show()
        For Each t In {f.Timer1, f.Timer2, f.Timer3, f.Timer4, f.Timer5}
            t.Interval = 1
        Next
        Return f
    End Function

    ' Picks a hero given as "Race Class".
    Friend Sub Pick(f As Form1, hero As String)
        f.Race1.SelectedItem = hero.Split(" "c)(0)
        f.Class1.SelectedItem = hero.Split(" "c)(1)
    End Sub

    Friend Sub VsComputer(f As Form1, ParamArray heroes As String())
        f.Player1.PerformClick()
        For Each hero In heroes
            Pick(f, hero)
            f.Start.PerformClick()
        Next
    End Sub

    ' A two-player game of Ann and Bob: Ann's three heroes, then Bob's.
    Friend Sub TwoPlayer(f As Form1, ParamArray heroes As String())
        If f.Player2.Text <> "We're ready." Then f.Player2.PerformClick()
        f.TextBox1.Text = "Ann"
        f.TextBox2.Text = "Bob"
        f.Player2.PerformClick()
        For Each hero In heroes
            Pick(f, hero)
            f.ready2.PerformClick()
        Next
    End Sub

    ' Clicks the attack buttons in turn, then lets the timers play until the buttons or Restart
    ' come back.
    Friend Sub Round(f As Form1, ParamArray picks As Button())
        For Each b In picks
            b.PerformClick()
        Next
        PumpUntil(Function() f.at1.Visible OrElse f.Restart.Visible)
    End Sub

    Friend Sub PumpUntil(done As Func(Of Boolean))
        Dim limit = DateTime.Now.AddSeconds(20)
        Do Until done()
            Assert.True(DateTime.Now < limit, "The form's timers did not finish the round.")
            Application.DoEvents()
            System.Threading.Thread.Sleep(1)
        Loop
    End Sub

    ' Makes both fighters Human Warriors, whom no rolled effect touches, at the given life. A
    ' fighter at 2 is also poisoned, so the round's poison kills it whatever the picks.
    Friend Sub SetFighters(f As Form1, life As Integer, enlife As Integer)
        f.Hero1a.Text = "Human"
        f.Hero1b.Text = "Warrior"
        f.EnRace.Text = "Human"
        f.Enclass.Text = "Warrior"
        f.Life.Text = life
        f.Enlife.Text = enlife
        f.poisoned.Visible = life = 2
        f.enpoisoned.Visible = enlife = 2
    End Sub

    ' Asserts that a fighter has the fresh life and power of its race and class.
    Friend Sub AssertFresh(race As Label, cls As Label, life As Label, power As Label)
        Assert.Equal(Races(race.Text)(0) + Classes(cls.Text)(0) & " " & Races(race.Text)(1) + Classes(cls.Text)(1),
                     life.Text & " " & power.Text)
    End Sub
End Module
