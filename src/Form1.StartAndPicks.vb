' Runs a three-stage character pick, then sets up a rock-paper-scissors fight on this form.
' Start_Click uses the Start button's own caption as the stage marker: the first two clicks store
' the chosen race and class in label pairs, and the third click rolls a random enemy, works out
' the hero's stats and shows the fight controls. The at1, at2 and at3 handlers record a pick as 1,
' 2 or 3 in Label1 or Label2. They then enable Timer1, whose tick reports both picks or draws an
' enemy pick before handing off to Timer4 or Timer2.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start.Click

        ' The caption is both the prompt and the state, so any change to these strings must match
        ' the comparisons here exactly.
        If Start.Text = "Select First Character" Then

            ' Label3/Label4 keep the first character's race and class; Label5/6 and Label7/8 take
            ' the later picks.
            Label3.Text = Hero1a.Text
            Label4.Text = Hero1b.Text

            ' Clearing the lists and descriptions makes the next pick start blank.
            Class1.ClearSelected()
            Race1.ClearSelected()

            RaceDes1.Text = " "
            Classdes1.Text = " "

            Start.Text = "Select Second Character"

        ElseIf Start.Text = "Select Second Character" Then

            Label5.Text = Hero1a.Text
            Label6.Text = Hero1b.Text

            Class1.ClearSelected()
            Race1.ClearSelected()

            RaceDes1.Text = " "
            Classdes1.Text = " "

            Start.Text = "Select Third Character and Begin"


        Else

            Label7.Text = Hero1a.Text
            Label8.Text = Hero1b.Text

            ' Hero1a/Hero1b are reset to the first character, so the stat lookup further down
            ' always uses the first pick, not the third.
            Hero1a.Text = Label3.Text
            Hero1b.Text = Label4.Text


            ' Swaps the selection controls for the fight display.
            Class1.Visible = False
            Race1.Visible = False
            Classdes1.Visible = False
            RaceDes1.Visible = False

            Start.Visible = False
            ready2.Visible = False

            EnRace.Visible = True
            Enclass.Visible = True
            Life.Visible = True
            power.Visible = True

            Enpower.Visible = True
            Enlife.Visible = True
            Enlife.Visible = True
            Feed.Visible = True

            Feed.Text = "The fight is about to begin."

            ' Resetting the caption makes the next visible Start click begin a fresh three-stage
            ' cycle.
            Start.Text = "Select First Character"

            PictureBox2.Visible = True
            PictureBox3.Visible = True

            Hero1a.Visible = True
            Hero1b.Visible = True

            at1.Visible = True
            at2.Visible = True
            at3.Visible = True

            Dim RND3 As Integer
            Randomize()
            ' Rnd returns a value in [0,1), so this gives 1 to 10; for example Rnd 0.537 gives
            ' Int(6.37) = 6, which selects Elf.
            RND3 = Int((10 * Rnd()) + 1)
            Dim RND4 As Integer

            ' Enemy base stats per race; these must match the hero table below so both sides are
            ' built from the same numbers.
            If RND3 = 1 Then

                EnRace.Text = "Human"

                Enlife.Text = "20"

                Enpower.Text = "5"

            End If

            If RND3 = 2 Then
                EnRace.Text = "Vampire"

                Enlife.Text = "15"

                Enpower.Text = "4"


            End If

            If RND3 = 3 Then
                EnRace.Text = "Dwarf"

                Enlife.Text = "25"

                Enpower.Text = "4"

            End If

            If RND3 = 4 Then
                EnRace.Text = "Orc"

                Enlife.Text = "17"

                Enpower.Text = "6"


            End If

            If RND3 = 5 Then
                EnRace.Text = "Ogre"

                Enlife.Text = "30"

                Enpower.Text = "7"


            End If

            If RND3 = 6 Then
                EnRace.Text = "Elf"

                Enlife.Text = "15"

                Enpower.Text = "5"


            End If

            If RND3 = 7 Then
                EnRace.Text = "Darkspawn"

                Enlife.Text = "21"

                Enpower.Text = "6"


            End If

            If RND3 = 8 Then
                EnRace.Text = "Merfolk"

                Enlife.Text = 18

                Enpower.Text = 4

            End If

            If RND3 = 9 Then
                EnRace.Text = "Troll"

                Enlife.Text = 10

                Enpower.Text = 5

            End If

            If RND3 = 10 Then
                EnRace.Text = "Naga"

                Enlife.Text = 15

                Enpower.Text = 5


            End If

            ' Class modifiers add to the race values by converting the label text to a number, for
            ' example Ogre power "7" with Warrior becomes 9.
            RND4 = Int((10 * Rnd()) + 1)

            If RND4 = 1 Then
                Enclass.Text = "Cleric"
            End If

            If RND4 = 2 Then
                Enclass.Text = "Warrior"
                Enpower.Text = Enpower.Text + 2
                Enlife.Text = Enlife.Text + 1
            End If

            If RND4 = 3 Then
                Enclass.Text = "Assasin"
            End If

            If RND4 = 4 Then
                Enclass.Text = "Paladin"
                Enlife.Text = Enlife.Text + 5
            End If

            If RND4 = 5 Then
                Enclass.Text = "Archer"
            End If

            If RND4 = 6 Then
                Enclass.Text = "Druid"
                Enlife.Text = Enlife.Text + 1
            End If

            If RND4 = 7 Then
                Enclass.Text = "Wizard"
                Enpower.Text = Enpower.Text - 3
                Enlife.Text = Enlife.Text - 2
            End If

            If RND4 = 8 Then
                Enclass.Text = "Spellsword"
                Enpower.Text = Enpower.Text + 1
            End If

            If RND4 = 9 Then
                Enclass.Text = "Monk"
                Enpower.Text = Enpower.Text + 1
            End If

            If RND4 = 10 Then
                Enclass.Text = "Lich"
                Enlife.Text = Enlife.Text - 1
            End If

            ' If Hero1a matches no race here, Life and power keep whatever text they already held.
            If Hero1a.Text = "Human" Then
                Life.Text = 20

                power.Text = 5

            End If

            If Hero1a.Text = "Vampire" Then
                Life.Text = 15

                power.Text = 4

            End If
            If Hero1a.Text = "Dwarf" Then
                Life.Text = 25

                power.Text = 4

            End If
            If Hero1a.Text = "Elf" Then
                Life.Text = 15

                power.Text = 5

            End If
            If Hero1a.Text = "Orc" Then
                Life.Text = 17

                power.Text = 6

            End If
            If Hero1a.Text = "Ogre" Then
                Life.Text = 30

                power.Text = 7

            End If
            If Hero1a.Text = "Darkspawn" Then
                Life.Text = 21

                power.Text = 6

            End If
            If Hero1a.Text = "Merfolk" Then
                Life.Text = 18

                power.Text = 4

            End If
            If Hero1a.Text = "Troll" Then
                Life.Text = 10

                power.Text = 5

            End If
            If Hero1a.Text = "Naga" Then
                Life.Text = 15

                power.Text = 5


            End If

            ' Cleric, Assasin and Archer have empty branches, so those classes leave the race
            ' stats unchanged.
            If Hero1b.Text = "Cleric" Then

            End If

            If Hero1b.Text = "Warrior" Then
                power.Text = power.Text + 2
                Life.Text = Life.Text + 1

            End If

            If Hero1b.Text = "Paladin" Then
                Life.Text = Life.Text + 5
            End If

            If Hero1b.Text = "Assasin" Then

            End If

            ' For example a Troll Wizard ends with life 10 - 2 = 8 and power 5 - 3 = 2.
            If Hero1b.Text = "Wizard" Then
                power.Text = power.Text - 3
                Life.Text = Life.Text - 2
            End If

            If Hero1b.Text = "Monk" Then
                power.Text = power.Text + 1
            End If

            If Hero1b.Text = "Druid" Then
                Life.Text = Life.Text + 1
            End If
            If Hero1b.Text = "Archer" Then

            End If

            If Hero1b.Text = "Lich" Then

                Life.Text = Life.Text - 1
            End If

            If Hero1b.Text = "Spellsword" Then
                power.Text = power.Text + 1
            End If
            ' Music starts only when the fight opens, by setting the media player control's
            ' source.
            AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/new-files/GSDD_BossBattle.mid"

            Dim roll As Integer

            ' Four separate 1 to 10 rolls are written to Label11 through Label14.
            Randomize()
            roll = Int((10 * Rnd()) + 1)
            Label11.Text = roll

            Randomize()
            roll = Int((10 * Rnd()) + 1)
            Label12.Text = roll

            Randomize()
            roll = Int((10 * Rnd()) + 1)

            Label13.Text = roll

            Randomize()
            roll = Int((10 * Rnd()) + 1)

            Label14.Text = roll
        End If
    End Sub


    ''' <summary>
    ''' Rock is stored as 1; Timer1_Tick reads the same code from Label1 and Label2.
    ''' </summary>
    Private Sub at1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles at1.Click

        If at4.Visible = True Then

            ' at2's position shows whose turn it is. If at2 starts at Left 200, the first pick
            ' moves it to 700, so the next click fails this test, takes the second player's path
            ' and moves the buttons back to 200.
            If at2.Left < 400 Then

                Label1.Text = 1


                at1.Left = at1.Left + 500
                at2.Left = at2.Left + 500
                at3.Left = at3.Left + 500
                at4.Left = at4.Left + 500

                Feed.Text = TextBox2.Text + ", your turn."

            Else

                ' The second pick goes to Label2, and the buttons return to their start positions
                ' so the next round's first test passes again.
                Label2.Text = 1
                at1.Left = at1.Left - 500
                at2.Left = at2.Left - 500
                at3.Left = at3.Left - 500
                at4.Left = at4.Left - 500
                at1.Visible = False
                at3.Visible = False
                at2.Visible = False
                at4.Visible = False

                ' Timer1 reports the picks only after both players have chosen.
                Timer1.Enabled = True

            End If

        Else

            ' When at4 is hidden, only one pick is taken here, and Timer1 supplies the enemy's
            ' pick.
            Feed.Text = "You picked rock."

            at1.Visible = False
            at3.Visible = False
            at2.Visible = False

            Timer1.Enabled = True

            Label1.Text = 1

        End If

    End Sub

    ''' <summary>
    ''' Each tick runs once: both paths disable Timer1 and enable a different timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' With Player1 disabled, both picks already sit in Label1 and Label2, so this path only
        ' reports them using the names in TextBox1 and TextBox2.
        If Player1.Enabled = False Then

            ' Any value other than "1" or "2" is reported as Scissors, including an empty label.
            If Label1.Text = "1" Then

                Feed.Text = TextBox1.Text + " picked Rock. "

            ElseIf Label1.Text = "2" Then

                Feed.Text = TextBox1.Text + " picked Paper. "


            Else

                Feed.Text = TextBox1.Text + " picked Scissors. "

            End If

            If Label2.Text = "1" Then

                ' Appending keeps the first player's sentence on the same feed line.
                Feed.Text = Feed.Text + TextBox2.Text + " picked Rock."

            ElseIf Label2.Text = "2" Then

                Feed.Text = Feed.Text + TextBox2.Text + " picked Paper."

            Else

                Feed.Text = Feed.Text + TextBox2.Text + " picked Scissors."

            End If


            Timer1.Enabled = False
            ' Timer4 takes over after the picks have been announced.
            Timer4.Enabled = True

        Else

            Dim RND2 As Integer
            Randomize()
            ' Gives 1 to 3, using the same codes as the buttons, so Label2 can be compared with
            ' Label1 later.
            RND2 = Int((3 * Rnd()) + 1)

            If RND2 = 1 Then
                Feed.Text = "Enemy picked rock."
                Label2.Text = 1

            End If

            If RND2 = 2 Then
                Feed.Text = "Enemy picked paper."
                Label2.Text = 2

            End If

            If RND2 = 3 Then
                Feed.Text = "Enemy picked scissors."
                Label2.Text = 3
            End If


            Timer1.Enabled = False
            ' Timer2 continues the round after the enemy's pick.
            Timer2.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Same flow as at1_Click, but paper is stored as 2.
    ''' </summary>
    Private Sub at2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles at2.Click
        If at4.Visible = True Then

            If at2.Left < 400 Then

                Label1.Text = 2

                at1.Left = at1.Left + 500
                at2.Left = at2.Left + 500
                at3.Left = at3.Left + 500
                at4.Left = at4.Left + 500
                Feed.Text = TextBox2.Text + ", your turn."

            Else

                Label2.Text = 2
                at1.Left = at1.Left - 500
                at2.Left = at2.Left - 500
                at3.Left = at3.Left - 500
                at4.Left = at4.Left - 500
                at1.Visible = False
                at3.Visible = False
                at2.Visible = False
                at4.Visible = False

                Timer1.Enabled = True

            End If

        Else

            Feed.Text = "You picked paper."

            at1.Visible = False
            at2.Visible = False
            at3.Visible = False

            Timer1.Enabled = True

            Label1.Text = 2
        End If

    End Sub

    ''' <summary>
    ''' Same flow as at1_Click, but scissors is stored as 3.
    ''' </summary>
    Private Sub at3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles at3.Click
        If at4.Visible = True Then

            If at2.Left < 400 Then

                Label1.Text = 3
                at1.Left = at1.Left + 500
                at2.Left = at2.Left + 500
                at3.Left = at3.Left + 500
                at4.Left = at4.Left + 500
                Feed.Text = TextBox2.Text + ", your turn."

            Else

                Label2.Text = 3

                at1.Left = at1.Left - 500
                at2.Left = at2.Left - 500
                at3.Left = at3.Left - 500
                at4.Left = at4.Left - 500
                at1.Visible = False
                at3.Visible = False
                at2.Visible = False
                at4.Visible = False

                Timer1.Enabled = True

            End If

        Else
            Feed.Text = "You picked scissors."


            at1.Visible = False
            at2.Visible = False
            at3.Visible = False

            Timer1.Enabled = True

            Label1.Text = 3

        End If

    End Sub
End Class
