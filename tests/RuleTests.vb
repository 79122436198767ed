' The rules that the rounds rest on. Fighters are chosen or set so that no rolled effect changes
' what is checked, or the check holds for every roll.
Public Class RuleTests

    <Fact>
    Public Sub HitsDealPowerWhileVampiresHealAndAssasinsPoison()
        Using f = Open()
            ' Both teams lead with a Vampire Assasin, with 15 life and 4 power. The Human Warriors
            ' behind them never fight here.
            TwoPlayer(f, "Vampire Assasin", "Human Warrior", "Human Warrior", "Vampire Assasin", "Human Warrior", "Human Warrior")
            Round(f, f.at1, f.at3)
            ' Ann's Rock beats Scissors. Bob takes 4, then 2 from the new poison, going from 15 to
            ' 9, while Ann's vampire heals 3 to 18.
            Assert.Equal({"18", "9"}, {f.Life.Text, f.Enlife.Text})
            Assert.True(f.enpoisoned.Visible AndAlso Not f.poisoned.Visible)
            Round(f, f.at2, f.at1)
            ' Ann's Paper beats Rock: 9 less 4, less 2 poison, leaves 3, and Ann heals to 21.
            Assert.Equal({"21", "3"}, {f.Life.Text, f.Enlife.Text})
            Round(f, f.at3, f.at1)
            ' Bob's Rock beats Scissors. Ann takes 4 and then 2 from her new poison, going from 21
            ' to 15. Bob heals 3 and loses 2 to poison, going from 3 to 4.
            Assert.Equal({"15", "4"}, {f.Life.Text, f.Enlife.Text})
            Assert.True(f.poisoned.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TiesHealClericsAndTripOgres()
        Using f = Open()
            TwoPlayer(f, "Ogre Warrior", "Human Warrior", "Human Warrior", "Human Cleric", "Human Warrior", "Human Warrior")
            ' An Ogre Warrior has 31 life and a Human Cleric 20. On a tie the Ogre loses 3 and the
            ' Cleric gains 3.
            Round(f, f.at2, f.at2)
            Assert.Equal({"28", "23"}, {f.Life.Text, f.Enlife.Text})
            ' Swapping the sides shows the tie rules follow the fighters, not the side: the
            ' Cleric, now on the left, heals to 31 and the Ogre drops to 20.
            f.Hero1a.Text = "Human"
            f.Hero1b.Text = "Cleric"
            f.EnRace.Text = "Ogre"
            f.Enclass.Text = "Warrior"
            Round(f, f.at3, f.at3)
            Assert.Equal({"31", "20"}, {f.Life.Text, f.Enlife.Text})
        End Using
    End Sub

    ' A Spellsword's tie spell deals 2, or heals its caster 1; an Elf or a Monk resists 1 of the
    ' 2, an Elf Monk both. Ties are played until a damaging spell has landed on each target.
    <Theory>
    <InlineData("Human", "Warrior", 2)>
    <InlineData("Elf", "Warrior", 1)>
    <InlineData("Human", "Monk", 1)>
    <InlineData("Elf", "Monk", 0)>
    Public Sub ElvesAndMonksResistSpells(race As String, cls As String, damage As Integer)
        Using f = Open()
            ' Only Ann's first fighter matters. The enemy's race and class are overwritten, so its
            ' resistance alone sets the damage.
            TwoPlayer(f, "Human Spellsword", "Human Warrior", "Human Warrior", "Human Warrior", "Human Warrior", "Human Warrior")
            f.EnRace.Text = race
            f.Enclass.Text = cls
            For i = 1 To 40
                f.Life.Text = "50"
                f.Enlife.Text = "50"
                ' Both pick Rock, so every round ties and the Spellsword casts.
                Round(f, f.at1, f.at1)
                ' A Life of 51 means the spell healed its caster, so the round is played again
                ' with both lives reset.
                If f.Life.Text = "51" Then Continue For
                Assert.Equal({"50", (50 - damage).ToString()}, {f.Life.Text, f.Enlife.Text})
                Return
            Next
            Assert.Fail("No damaging spell was cast.")
        End Using
    End Sub

    ' Against the computer, a tie between two Spellswords has both cast: each spell takes 2 from
    ' the other or heals its caster 1, which gives one of four pairs of lives.
    <Fact>
    Public Sub VsComputerSpellswordsBothCastOnATie()
        Using f = Open()
            VsComputer(f, "Human Spellsword", "Human Spellsword", "Human Spellsword")
            For i = 1 To 60
                f.EnRace.Text = "Human"
                f.Enclass.Text = "Spellsword"
                f.Life.Text = "50"
                f.Enlife.Text = "50"
                Round(f, f.at1)
                ' Label2 is the computer's pick, and only 1 ties Ann's Rock, so every other round
                ' is skipped.
                If f.Label2.Text <> "1" Then Continue For
                ' Each caster adds 1 to itself or takes 2 from the other. Two strikes give 48 48,
                ' two heals give 51 51, and a mix gives 50 49 or 49 50.
                Assert.Contains(f.Life.Text & " " & f.Enlife.Text, {"48 48", "50 49", "49 50", "51 51"})
                Return
            Next
            Assert.Fail("No round was tied.")
        End Using
    End Sub

    <Fact>
    Public Sub VsComputerDeathsBringInTheNextFighters()
        Using f = Open()
            VsComputer(f, "Human Warrior", "Dwarf Monk", "Troll Wizard")
            ' Both fighters are at 2 and poisoned, so both die this round whatever is picked.
            SetFighters(f, 2, 2)
            Round(f, f.at1)
            ' The Human Warrior's slot is marked dead, and Dwarf Monk comes in with 25 plus 0 life
            ' and 4 plus 1 power.
            Assert.Equal({"Dead", "Dwarf", "Monk", "25", "5"}, {f.Label3.Text, f.Hero1a.Text, f.Hero1b.Text, f.Life.Text, f.power.Text})
            Assert.Equal("Dead", f.Label9.Text)
            AssertFresh(f.EnRace, f.Enclass, f.Enlife, f.Enpower)
            ' Fighters who come in after a death start without poison.
            Assert.False(f.poisoned.Visible OrElse f.enpoisoned.Visible)
            SetFighters(f, 2, 2)
            Round(f, f.at1)
            ' The second deaths bring in the third heroes, and Troll Wizard starts at 8 life and 2
            ' power.
            Assert.Equal({"Dead", "Troll", "Wizard", "8", "2"}, {f.Label5.Text, f.Hero1a.Text, f.Hero1b.Text, f.Life.Text, f.power.Text})
            Assert.Equal("Dead", f.Label11.Text)
            AssertFresh(f.EnRace, f.Enclass, f.Enlife, f.Enpower)
            Assert.True(f.at1.Visible)
        End Using
    End Sub

    ' The third death of a team ends the game: a loss, a win, or a draw when both fall at once.
    <Theory>
    <InlineData(2, 100, "Your team has lost.")>
    <InlineData(100, 2, "The enemy team is dead. You've won.")>
    <InlineData(2, 2, "Both teams are dead. The game is a draw.")>
    Public Sub VsComputerThirdDeathEndsTheGame(life As Integer, enlife As Integer, ending As String)
        Using f = Open()
            VsComputer(f, "Human Warrior", "Human Warrior", "Human Warrior")
            ' The second slots of both teams are marked dead, so the fighters on the field are
            ' each team's last.
            f.Label5.Text = "Dead"
            f.Label11.Text = "Dead"
            SetFighters(f, life, enlife)
            Round(f, f.at1)
            Assert.EndsWith(ending, f.Feed.Text)
            ' When the game ends, Restart takes the place of the attack buttons.
            Assert.True(f.Restart.Visible AndAlso Not f.at1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TwoPlayerDeathsBringInEachTeamsNextFighter()
        Using f = Open()
            ' Bob's next heroes are Ogre Paladin, with life 30 plus 5 and power 7, and Naga Lich,
            ' with life 15 less 1 and power 5.
            TwoPlayer(f, "Human Warrior", "Dwarf Monk", "Troll Wizard", "Human Warrior", "Ogre Paladin", "Naga Lich")
            SetFighters(f, 2, 2)
            Round(f, f.at1, f.at1)
            Assert.Equal({"Dead", "Dwarf", "Monk", "25", "5"}, {f.Label3.Text, f.Hero1a.Text, f.Hero1b.Text, f.Life.Text, f.power.Text})
            Assert.Equal({"Dead", "Ogre", "Paladin", "35", "7"}, {f.Label9.Text, f.EnRace.Text, f.Enclass.Text, f.Enlife.Text, f.Enpower.Text})
            Assert.False(f.poisoned.Visible OrElse f.enpoisoned.Visible)
            SetFighters(f, 2, 2)
            Round(f, f.at1, f.at1)
            Assert.Equal({"Dead", "Troll", "Wizard", "8", "2"}, {f.Label5.Text, f.Hero1a.Text, f.Hero1b.Text, f.Life.Text, f.power.Text})
            Assert.Equal({"Dead", "Naga", "Lich", "14", "5"}, {f.Label11.Text, f.EnRace.Text, f.Enclass.Text, f.Enlife.Text, f.Enpower.Text})
            ' at4 being shown marks the next two-player round as ready.
            Assert.True(f.at4.Visible)
        End Using
    End Sub

    <Theory>
    <InlineData(2, 100, "Ann's team has lost.")>
    <InlineData(100, 2, "Bob's team is dead. They've lost...")>
    <InlineData(2, 2, "Both teams are dead. The game is a draw.")>
    Public Sub TwoPlayerThirdDeathEndsTheGame(life As Integer, enlife As Integer, ending As String)
        Using f = Open()
            TwoPlayer(f, "Human Warrior", "Human Warrior", "Human Warrior", "Human Warrior", "Human Warrior", "Human Warrior")
            f.Label5.Text = "Dead"
            f.Label11.Text = "Dead"
            SetFighters(f, life, enlife)
            Round(f, f.at1, f.at1)
            Assert.EndsWith(ending, f.Feed.Text)
            ' Once the game is over, neither mode's first attack button is shown.
            Assert.True(f.Restart.Visible AndAlso Not f.at1.Visible AndAlso Not f.at4.Visible)
        End Using
    End Sub
End Class
