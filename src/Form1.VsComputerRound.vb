' Resolves one round between the player and the computer from the numbers shown in Label1 and
' Label2, then starts Timer3. The values run 1 to 3 in a cycle where each beats the one below it
' and 1 beats 3. Ties trigger race and class effects. A win by either side deals power or Enpower
' damage plus on-hit effects. Life totals live as text in Life and Enlife and are converted
' implicitly for arithmetic, while Feed collects the round's messages. Player1_Click reveals the
' race and class setup controls.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Equal values in the two labels go to the tied code. Label texts are compared as numbers
        ' through implicit conversion, so they must hold numeric text.
        If Label1.Text = 1 And Label2.Text = 1 Then
            GoTo tied
        ElseIf Label1.Text = 2 And Label2.Text = 2 Then
            GoTo tied
        ElseIf Label1.Text = 3 And Label2.Text = 3 Then
            GoTo tied
' Feed is replaced here and later effects append to it without separators. Race is read from
' Hero1a and EnRace, class from Hero1b and Enclass. Cleric heals 3 and Ogre loses 3, and each
' applies independently to both sides.
tied:       Feed.Text = "The round is tied. "
            If Enclass.Text = "Cleric" Then
                Enlife.Text = Enlife.Text + 3
                Feed.Text = Feed.Text + "Enemy Cleric casts Holy Healing."
            End If
            If Hero1b.Text = "Cleric" Then
                Life.Text = Life.Text + 3
                Feed.Text = Feed.Text + "Your Cleric casts Holy Healing."
            End If
            If EnRace.Text = "Ogre" Then
                Enlife.Text = Enlife.Text - 3
                Feed.Text = Feed.Text + "Enemy Ogre trips and becomes injured."
            End If
            If Hero1a.Text = "Ogre" Then
                Life.Text = Life.Text - 3
                Feed.Text = Feed.Text + "Your Ogre trips and becomes injured."
            End If
            If Hero1b.Text = "Spellsword" Then
                Dim spell As Integer
                Randomize()
                ' Rnd returns a value in [0, 1), so Int(3 * Rnd() + 1) is always 1, 2 or 3. For
                ' example, Rnd = 0.7 gives Int(3.1) = 3.
                spell = Int(3 * Rnd() + 1)
                If spell = 1 Then
                    Enlife.Text = Enlife.Text - 2
                    Feed.Text = Feed.Text + "You cast charged bolt."
                    ' Damage is applied first and then partly refunded. Elf plus Monk refunds 2
                    ' for a net 0, and Elf or Monk alone refunds 1 for a net 1 out of the 2 dealt.
                    If EnRace.Text = "Elf" And Enclass.Text = "Monk" Then
                        Enlife.Text = Enlife.Text + 2
                        Feed.Text = Feed.Text + "Enemy character completely resisted the magical attack."
                    ElseIf EnRace.Text = "Elf" Then
                        Enlife.Text = Enlife.Text + 1
                        Feed.Text = Feed.Text + "Enemy character resisted some of the damage."
                    ElseIf Enclass.Text = "Monk" Then
                        Enlife.Text = Enlife.Text + 1
                        Feed.Text = Feed.Text + "Enemy character resisted some of the damage."
                    End If
                End If
                If spell = 2 Then
                    Enlife.Text = Enlife.Text - 2
                    Feed.Text = Feed.Text + "You cast magic missile."
                    If EnRace.Text = "Elf" And Enclass.Text = "Monk" Then
                        Enlife.Text = Enlife.Text + 2
                        Feed.Text = Feed.Text + "Enemy character completely resisted the magical attack."
                    ElseIf EnRace.Text = "Elf" Then
                        Enlife.Text = Enlife.Text + 1
                        Feed.Text = Feed.Text + "Enemy character resisted some of the damage."
                    ElseIf Enclass.Text = "Monk" Then
                        Enlife.Text = Enlife.Text + 1
                        Feed.Text = Feed.Text + "Enemy character resisted some of the damage."
                    End If
                End If
                If spell = 3 Then
                    Life.Text = Life.Text + 1
                    Feed.Text = Feed.Text + "You cast cure light wounds."
                End If
            End If
            ' The enemy Spellsword mirrors the player's spells with a different order: 1 is
            ' charged bolt, 2 is cure light wounds, 3 is magic missile. The same resistance
            ' refunds apply to the player's race and class.
            If Enclass.Text = "Spellsword" Then
                Dim spell2 As Integer
                Randomize()
                spell2 = Int(3 * Rnd() + 1)
                If spell2 = 1 Then
                    Life.Text = Life.Text - 2
                    Feed.Text = Feed.Text + "Enemy casts charged bolt."
                    If Hero1a.Text = "Elf" And Hero1b.Text = "Monk" Then
                        Life.Text = Life.Text + 2
                        Feed.Text = Feed.Text + "Your character completely resisted the magical attack."
                    ElseIf Hero1a.Text = "Elf" Then
                        Life.Text = Life.Text + 1
                        Feed.Text = Feed.Text + "Your character resisted some of the damage."
                    ElseIf Hero1b.Text = "Monk" Then
                        Life.Text = Life.Text + 1
                        Feed.Text = Feed.Text + "Your character resisted some of the damage."
                    End If
                End If
                If spell2 = 2 Then
                    If Enclass.Text = "Spellsword" Then
                        Enlife.Text = Enlife.Text + 1
                        Feed.Text = Feed.Text + "Enemy casts cure light wounds."
                    End If
                End If
                If spell2 = 3 Then
                    Life.Text = Life.Text - 2
                    Feed.Text = Feed.Text + "Enemy casts magic missile."
                    If Hero1a.Text = "Elf" And Hero1b.Text = "Monk" Then
                        Life.Text = Life.Text + 2
                        Feed.Text = Feed.Text + "Your character completely resisted the magical attack."
                    ElseIf Hero1a.Text = "Elf" Then
                        Life.Text = Life.Text + 1
                        Feed.Text = Feed.Text + "Your character resisted some of the damage."
                    ElseIf Hero1b.Text = "Monk" Then
                        Life.Text = Life.Text + 1
                        Feed.Text = Feed.Text + "Your character resisted some of the damage."
                    End If
                End If
            End If
        ElseIf Label1.Text = 2 And Label2.Text = 1 Then
            GoTo ordered
        ElseIf Label1.Text = 3 And Label2.Text = 2 Then
            GoTo ordered
        ElseIf Label1.Text = 1 And Label2.Text = 3 Then
            GoTo ordered
' The String subtraction converts both texts to numbers. For example, Enlife "20" minus power "4"
' leaves "16".
ordered:    Enlife.Text = Enlife.Text - power.Text
            Feed.Text = "You hit the enemy. "
            If Hero1a.Text = "Vampire" Then
                Life.Text = Life.Text + 3
                Feed.Text = Feed.Text + "You drink their blood and heal yourself."
            End If
            ' The poisoned indicator's visibility is the only state recorded here. Checking it
            ' first means the poison message appears only the first time.
            If Hero1b.Text = "Assasin" And enpoisoned.Visible = False Then
                Feed.Text = Feed.Text + "You poison the enemy."
                enpoisoned.Visible = True
            End If
        ElseIf Label1.Text = 1 And Label2.Text = 2 Then
            GoTo enord
        ElseIf Label1.Text = 2 And Label2.Text = 3 Then
            GoTo enord
        ElseIf Label1.Text = 3 And Label2.Text = 1 Then
            GoTo enord
' This mirrors the player-win branch, using Enpower against Life and the enemy's race and class
' for blood drinking and poison.
enord:      Life.Text = Life.Text - Enpower.Text
            Feed.Text = "The enemy hits you. "
            If EnRace.Text = "Vampire" Then
                Enlife.Text = Enlife.Text + 3
                Feed.Text = Feed.Text + "The enemy drinks your blood and heals."
            End If
            If Enclass.Text = "Assasin" And poisoned.Visible = False Then
                Feed.Text = Feed.Text + "You have become poisoned."
                poisoned.Visible = True
            End If
        End If
        ' Disabling Timer2 after enabling Timer3 makes each round resolve on a single tick. It
        ' runs again only when Timer2 is re-enabled.
        Timer3.Enabled = True
        Timer2.Enabled = False
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Feed.Text = Feed.Text & "The round is tied."
    End Sub

    ''' <summary>
    ''' Switches from the start screen to character setup by showing the race, class and description
    ''' controls and Start, and hiding PictureBox1 and both player buttons.
    ''' </summary>
    Private Sub Player1_Click(sender As Object, e As EventArgs) Handles Player1.Click
        Class1.Visible = True
        ' Label9 and Label11 both start as "Orc" so they begin in agreement before any selection
        ' is made.
        Label9.Text = "Orc"
        Label11.Text = "Orc"
        Race1.Visible = True
        RaceDes1.Visible = True
        Classdes1.Visible = True
        Start.Visible = True
        Hero1a.Visible = True
        Hero1b.Visible = True
        PictureBox1.Visible = False
        Player1.Visible = False
        Player2.Visible = False
    End Sub
End Class
