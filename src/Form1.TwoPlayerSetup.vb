' Runs the two-player setup of the battle game: Player2 collects both players' names, then ready2
' walks each player through three race and class picks, and the last pick switches the form to the
' fight screen. Progress lives in the controls themselves: EnRace.Visible tells which player is
' picking and ready2.Text tells which of the three picks is next, so those texts must match
' exactly. Picks are stored as text in Label3 through Label14, and each side's first pair becomes
' its starting life and power. at4 then alternates dice rolls between the players, and Restart
' returns the form to the opening screen.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Brings back the opening picture and both player buttons, hides every combat and stat
    ''' control, and switches the media player to the intro tune by setting its URL.
    ''' </summary>
    Private Sub Restart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Restart.Click
        PictureBox1.Visible = True
        Player1.Enabled = True
        Player1.Visible = True
        Player2.Visible = True
        EnRace.Visible = False
        Enclass.Visible = False
        poisoned.Visible = False
        enpoisoned.Visible = False
        power.Visible = False
        Enpower.Visible = False
        Life.Visible = False
        Enlife.Visible = False
        Feed.Visible = False
        PictureBox2.Visible = False
        PictureBox3.Visible = False
        Hero1a.Visible = False
        Hero1b.Visible = False
        Restart.Visible = False
        AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/computer/microsoft/windows/Introgm.mid"
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Two-click handler: the first click reveals the two name boxes and renames the button to the
    ''' caption this check looks for; the second click sees that caption, hides the name entry and
    ''' opens the character picker with a prompt built from the first name.
    ''' </summary>
    Private Sub Player2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Player2.Click
        Player1.Enabled = False
        Player1.Visible = False
        PictureBox1.Visible = False
        TextBox1.Visible = True
        TextBox2.Visible = True
        If Player2.Text = "We're ready." Then
            ' ready2_Click compares against this exact text to know that player one is on the
            ' first pick, so both places must build it the same way.
            ready2.Text = TextBox1.Text + ", choose your first character."
            Class1.Visible = True
            Race1.Visible = True
            RaceDes1.Visible = True
            Classdes1.Visible = True
            ready2.Visible = True
            Player2.Visible = False
            TextBox1.Visible = False
            TextBox2.Visible = False
            Hero1a.Visible = True
            Hero1b.Visible = True
            Player1.Visible = False
            Player2.Visible = False
            PictureBox1.Visible = False
        Else
            Player2.Text = "We're ready."
        End If
    End Sub

    ''' <summary>
    ''' Each click stores the race in Hero1a and the class in Hero1b as one pick and advances a
    ''' three-step cycle. EnRace stays hidden while player one picks and is shown for player two,
    ''' which selects the outer branch.
    ''' </summary>
    Private Sub ready2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ready2.Click
        If EnRace.Visible = False Then


            If ready2.Text = TextBox1.Text + ", choose your first character." Then


                ' Player one's first pick goes to Label3 and Label4. Clearing both lists and
                ' blanking the descriptions readies the picker for the next pick.
                Label3.Text = Hero1a.Text
                Label4.Text = Hero1b.Text
                Class1.ClearSelected()
                Race1.ClearSelected()
                RaceDes1.Text = " "
                Classdes1.Text = " "
                ready2.Text = "Select Second Character"
            ElseIf ready2.Text = "Select Second Character" Then


                Label5.Text = Hero1a.Text
                Label6.Text = Hero1b.Text
                Class1.ClearSelected()
                Race1.ClearSelected()
                RaceDes1.Text = " "
                Classdes1.Text = " "
                ready2.Text = "Select Third Character and Begin"
            Else
                ' Player one's third pick. Showing EnRace here sends later clicks to the
                ' player-two branch. The picker slides 400 pixels right so player two picks on the
                ' other side, and player two's finish moves it back by the same 400.
                Label7.Text = Hero1a.Text
                Label8.Text = Hero1b.Text
                Class1.ClearSelected()
                Race1.ClearSelected()
                RaceDes1.Text = " "
                Classdes1.Text = " "
                Hero1a.Visible = False
                Hero1b.Visible = False
                Enclass.Visible = True
                EnRace.Visible = True
                RaceDes1.Left = RaceDes1.Left + 400
                Classdes1.Left = Classdes1.Left + 400
                Class1.Left = Class1.Left + 400
                Race1.Left = Race1.Left + 400
                ready2.Left = ready2.Left + 400
                ready2.Text = TextBox2.Text + ", choose your first character."
            End If

        Else


            ' Player two runs the same three-step cycle, storing picks in Label9/10, Label11/12
            ' and Label13/14.
            If ready2.Text = TextBox2.Text + ", choose your first character." Then

                Me.Label9.Text = Me.Hero1a.Text
                Me.Label10.Text = Me.Hero1b.Text
                Me.Class1.ClearSelected()
                Me.Race1.ClearSelected()
                Me.RaceDes1.Text = " "
                Me.Classdes1.Text = " "
                Me.ready2.Text = "Select Second Character"
            ElseIf ready2.Text = "Select Second Character" Then


                Me.Label11.Text = Me.Hero1a.Text
                Me.Label12.Text = Me.Hero1b.Text
                Me.Class1.ClearSelected()
                Me.Race1.ClearSelected()
                Me.RaceDes1.Text = " "
                Me.Classdes1.Text = " "
                Me.ready2.Text = "Select Third Character and Begin"
            Else
                ' Final pick: this closes the picker, shows both stat panels, the feed, both
                ' pictures and the four attack buttons, and switches to the battle music.
                Me.Label13.Text = Me.Hero1a.Text
                Me.Label14.Text = Me.Hero1b.Text
                Me.Class1.ClearSelected()
                Me.Race1.ClearSelected()
                Me.RaceDes1.Text = " "
                Me.Classdes1.Text = " "
                RaceDes1.Left = RaceDes1.Left - 400
                Classdes1.Left = Classdes1.Left - 400
                Class1.Left = Class1.Left - 400
                Race1.Left = Race1.Left - 400
                ready2.Left = ready2.Left - 400


                Me.Class1.Visible = False
                Me.Race1.Visible = False
                Me.Classdes1.Visible = False
                Me.RaceDes1.Visible = False
                Me.Start.Visible = False
                Me.EnRace.Visible = True
                Me.Enclass.Visible = True
                Me.ready2.Visible = False
                Me.Hero1a.Visible = True
                Me.Hero1b.Visible = True
                Me.Life.Visible = True
                Me.power.Visible = True
                Me.Enpower.Visible = True
                Me.Enlife.Visible = True
                Me.Enlife.Visible = True
                Me.Feed.Visible = True
                ' The feed names player one as first to act, which matches at4_Click treating the
                ' left-hand button position as player one's turn.
                Me.Feed.Text = "The fight is about to begin. " + TextBox1.Text + " picks first."
                Me.PictureBox3.Visible = True
                PictureBox2.Visible = True

                Me.AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/new-files/GSDD_BossBattle.mid"
                at1.Visible = True
                at2.Visible = True
                at3.Visible = True
                at4.Visible = True

                ' Each side fights first with its first pick: player one's comes from Label3/4 and
                ' player two's from Label9/10. Picks two and three stay only in their labels.
                Me.Hero1a.Text = Me.Label3.Text
                Me.Hero1b.Text = Me.Label4.Text
                Me.EnRace.Text = Me.Label9.Text
                Me.Enclass.Text = Me.Label10.Text
                ' Race sets the base Life and power. At most one of these ten names can match. An
                ' unmatched race leaves the previous text in place, and the class step below then
                ' adjusts that text.
                If Hero1a.Text = "Human" Then
                    Me.Life.Text = 20
                    Me.power.Text = 5
                End If
                If Hero1a.Text = "Vampire" Then
                    Me.Life.Text = 15
                    Me.power.Text = 4
                End If
                If Hero1a.Text = "Dwarf" Then
                    Me.Life.Text = 25
                    Me.power.Text = 4
                End If
                If Hero1a.Text = "Elf" Then
                    Me.Life.Text = 15
                    Me.power.Text = 5
                End If
                If Hero1a.Text = "Orc" Then
                    Me.Life.Text = 17
                    Me.power.Text = 6
                End If
                If Hero1a.Text = "Ogre" Then
                    Me.Life.Text = 30
                    Me.power.Text = 7
                End If
                If Hero1a.Text = "Darkspawn" Then
                    Me.Life.Text = 21
                    Me.power.Text = 6
                End If
                If Hero1a.Text = "Merfolk" Then
                    Me.Life.Text = 18
                    Me.power.Text = 4
                End If
                If Hero1a.Text = "Troll" Then
                    Me.Life.Text = 10
                    Me.power.Text = 5
                End If
                If Hero1a.Text = "Naga" Then
                    Me.Life.Text = 15
                    Me.power.Text = 5
                End If


                ' Class then adjusts the race base. The text fields hold numbers, so += and -= add
                ' numerically after implicit conversion. For example, Human Warrior gives power
                ' 5+2=7 and Life 20+1=21, and Ogre Wizard gives power 7-3=4 and Life 30-2=28.
                ' Cleric, Assasin and Archer change nothing.
                If Hero1b.Text = "Cleric" Then

                End If
                If Hero1b.Text = "Warrior" Then
                    Me.power.Text += 2
                    Me.Life.Text += 1
                End If
                If Hero1b.Text = "Paladin" Then
                    Me.Life.Text += 5
                End If
                If Hero1b.Text = "Assasin" Then

                End If
                If Hero1b.Text = "Wizard" Then
                    Me.power.Text -= 3
                    Me.Life.Text -= 2
                End If
                If Hero1b.Text = "Monk" Then
                    Me.power.Text += 1
                End If
                If Hero1b.Text = "Druid" Then
                    Me.Life.Text += 1
                End If
                If Hero1b.Text = "Archer" Then

                End If
                If Hero1b.Text = "Lich" Then
                    Me.Life.Text -= 1
                End If
                If Hero1b.Text = "Spellsword" Then
                    Me.power.Text += 1
                End If

                ' Player two's stats use the same race table and class adjustments as player one,
                ' writing to Enlife and Enpower instead.
                If EnRace.Text = "Human" Then
                    Me.Enlife.Text = 20
                    Me.Enpower.Text = 5
                End If
                If EnRace.Text = "Vampire" Then
                    Me.Enlife.Text = 15
                    Me.Enpower.Text = 4
                End If
                If EnRace.Text = "Dwarf" Then
                    Me.Enlife.Text = 25
                    Me.Enpower.Text = 4
                End If
                If EnRace.Text = "Elf" Then
                    Me.Enlife.Text = 15
                    Me.Enpower.Text = 5
                End If
                If EnRace.Text = "Orc" Then
                    Me.Enlife.Text = 17
                    Me.Enpower.Text = 6
                End If
                If EnRace.Text = "Ogre" Then
                    Me.Enlife.Text = 30
                    Me.Enpower.Text = 7
                End If
                If EnRace.Text = "Darkspawn" Then
                    Me.Enlife.Text = 21
                    Me.Enpower.Text = 6
                End If
                If EnRace.Text = "Merfolk" Then
                    Me.Enlife.Text = 18
                    Me.Enpower.Text = 4
                End If
                If EnRace.Text = "Troll" Then
                    Me.Enlife.Text = 10
                    Me.Enpower.Text = 5
                End If
                If EnRace.Text = "Naga" Then
                    Me.Enlife.Text = 15
                    Me.Enpower.Text = 5
                End If


                If Enclass.Text = "Cleric" Then

                End If
                If Enclass.Text = "Warrior" Then
                    Me.Enpower.Text += 2
                    Me.Enlife.Text += 1
                End If
                If Enclass.Text = "Paladin" Then
                    Me.Enlife.Text += 5
                End If
                If Enclass.Text = "Assasin" Then

                End If
                If Enclass.Text = "Wizard" Then
                    Me.Enpower.Text -= 3
                    Me.Enlife.Text -= 2
                End If
                If Enclass.Text = "Monk" Then
                    Me.Enpower.Text += 1
                End If
                If Enclass.Text = "Druid" Then
                    Me.Enlife.Text += 1
                End If
                If Enclass.Text = "Archer" Then

                End If
                If Enclass.Text = "Lich" Then
                    Me.Enlife.Text -= 1
                End If
                If Enclass.Text = "Spellsword" Then
                    Me.Enpower.Text += 1
                End If

            End If
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Feed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Feed.Click

    End Sub

    ''' <summary>
    ''' Wired to the Fireball timer but empty, so its ticks have no effect here.
    ''' </summary>
    Private Sub Fireball_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fireball.Tick

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

    End Sub

    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick

    End Sub

    Private Sub AxWindowsMediaPlayer1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxWindowsMediaPlayer1.Enter

    End Sub

    ''' <summary>
    ''' Handles one round of rolls split over two clicks. The side on which the four attack buttons
    ''' sit tells whose turn it is.
    ''' </summary>
    Private Sub at4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles at4.Click
        Randomize()
        Dim x As Integer
        ' Rnd returns a value from 0 up to but not including 1, so 3 * Rnd() + 1 lies in [1, 4)
        ' and Int gives 1, 2 or 3. Randomize just before reseeds from the system timer.
        x = Int((3 * Rnd()) + 1)
        ' Buttons left of 400 are on player one's side: the roll is kept in Label1, the buttons
        ' move 500 pixels right, and the feed hands the turn to player two.
        If at2.Left < 400 Then
            Label1.Text = x
            at1.Left = at1.Left + 500
            at2.Left = at2.Left + 500
            at3.Left = at3.Left + 500
            at4.Left = at4.Left + 500
            Feed.Text = TextBox2.Text + ", your turn."

        Else


            ' Player two's roll goes to Label2. The buttons return 500 pixels left to their
            ' starting place and are hidden, and Timer1 starts only after both Label1 and Label2
            ' hold this round's rolls.
            Randomize()
            Dim y As Integer
            y = Int((3 * Rnd()) + 1)
            Label2.Text = y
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
    End Sub


End Class
