' Settles one combat round per Timer4 tick by comparing two values from 1 to 3 held in Label1 and
' Label2. Equal values make a tied round; otherwise a cyclic rule picks which side strikes.
' Results are written straight into the form's controls: Life and Enlife hold hit points as text,
' Feed gets the round's narration, and the visibility of the poisoned and enpoisoned labels
' records poison. Race and class texts (Hero1a, Hero1b, EnRace, Enclass) add healing, self-injury,
' random spells and resistances. Every path ends by disabling Timer4 and enabling Timer5, which
' hands control onward.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick '<--- Fighting Scrollbox Timer. (Player Order).
        ' Every branch of this chain is empty. It only checks that the pair is one of the nine
        ' combinations of 1 to 3, and sends anything else to out. Comparing Text with a number
        ' makes VB convert the text to a number, so the labels must hold numeric text.
        If Label1.Text = 1 And Label2.Text = 1 Then 'Normal attack.
        ElseIf Label1.Text = 2 And Label2.Text = 2 Then
        ElseIf Label1.Text = 3 And Label2.Text = 3 Then
        ElseIf Label1.Text = 2 And Label2.Text = 1 Then 'Player attack before enemy.
        ElseIf Label1.Text = 3 And Label2.Text = 2 Then
        ElseIf Label1.Text = 1 And Label2.Text = 3 Then
        ElseIf Label1.Text = 1 And Label2.Text = 2 Then 'Enemy attack before Player.
        ElseIf Label1.Text = 2 And Label2.Text = 3 Then
        ElseIf Label1.Text = 3 And Label2.Text = 1 Then
        Else
            GoTo out
        End If

        '=============================================================================================================================
        '=special effects start here and generally take specific priority into consider before moving on from tied to ordered rounds.

        If Label1.Text = 2 And Label2.Text = 1 Then 'Player moves first.
            ' The player strikes when Label1 is one step ahead of Label2 in the cycle 1, 2, 3, 1.
            ' For example, 2 against 1 and 1 against 3 both qualify.
            GoTo ordered
        End If

        If Label1.Text = 3 And Label2.Text = 2 Then 'Player moves first.
            GoTo ordered
        End If

        If Label1.Text = 1 And Label2.Text = 3 Then 'Player moves first.
            GoTo ordered
        End If

        If Label1.Text = 1 And Label2.Text = 2 Then 'Enemy moves first.
            ' The reverse step, where Label2 is one ahead of Label1 (for example 1 against 2),
            ' gives the enemy the strike.
            GoTo enord
        End If

        If Label1.Text = 2 And Label2.Text = 3 Then 'Enemy moves first.
            GoTo enord
        End If

        If Label1.Text = 3 And Label2.Text = 1 Then 'Enemy moves first.
            GoTo enord
        End If

        '=========================effects that trigger on tied rounds ========================================================================
tied:
        ' This is reached only by falling through, which after the checks above means both labels
        ' hold the same value. Feed is reset here, and later messages are appended to it.
        Feed.Text = "The round is tied. "

        If Enclass.Text = "Cleric" Then 'enemy heals
            ' Adding a number to Text converts the text to a number, so a life of 10 becomes 13
            ' and is stored back as text.
            Enlife.Text = Enlife.Text + 3
            Feed.Text = Feed.Text + TextBox2.Text + "'s " + "Cleric"
            Feed.Text = Feed.Text + " casts Holy Healing...after molesting several children of course."
        End If

        If Hero1b.Text = "Cleric" Then 'player heals
            Life.Text = Life.Text + 3
            Feed.Text = Feed.Text + TextBox1.Text + "'s " + "Cleric"
            Feed.Text = Feed.Text + " casts Holy Healing...after molesting several children of course."
        End If

        ' Each tied effect applies on its own, so an Ogre Cleric enemy both heals 3 and loses 3,
        ' which nets zero.
        If EnRace.Text = "Ogre" Then 'enemy self harms
            Enlife.Text = Enlife.Text - 3
            Feed.Text = Feed.Text + TextBox2.Text + "'s " + "Ogre"
            Feed.Text = Feed.Text + " trips and becomes injured. Stupid Ogre."
        End If

        If Hero1a.Text = "Ogre" Then 'player self harms
            Life.Text = Life.Text - 3
            Feed.Text = Feed.Text + TextBox1.Text + "'s " + "Ogre"
            Feed.Text = Feed.Text + " trips and becomes injured. Stupid Ogre."
        End If

        'enemy alternate effects

        If Enclass.Text = "Spellsword" And Hero1b.Text <> "Spellsword" Then
            ' An enemy Spellsword casts alone only when the player is not also a Spellsword. When
            ' both are, the player casts first in playerSpell.
            GoTo enemySpell
        End If

        ' When both sides are Spellswords this route is taken, and playerSpell later continues
        ' into enemySpell. With no Spellsword on either side, the tied round ends after the fixed
        ' effects.
        If Hero1b.Text = "Spellsword" Then
            GoTo playerSpell
        Else
            GoTo out
        End If

playerSpell:
        Randomize()
        ' Rnd returns a value from 0 up to but not including 1, so this yields 1, 2 or 3 with
        ' equal chance. For example, Rnd 0.7 gives Int(3.1) = 3.
        Dim spell As Integer = Int((3 * Rnd()) + 1)

        If spell = 1 Then
            Enlife.Text = Enlife.Text - 2
            Feed.Text = Feed.Text + TextBox1.Text + " shuffles their feet on carpet and creates a static shock."

            ' Resistance gives back part of the 2 damage: an Elf Monk takes 0, and an Elf or a
            ' Monk alone takes 1. Each resisted case jumps straight to out, so an enemy Spellsword
            ' casts nothing in that round.
            If EnRace.Text = "Elf" And Enclass.Text = "Monk" Then
                Enlife.Text = Enlife.Text + 2
                Feed.Text = Feed.Text + TextBox2.Text + "'s " + "character completely resisted the magical attack."
                GoTo out
            End If
            If EnRace.Text = "Elf" Then
                Enlife.Text = Enlife.Text + 1
                Feed.Text = Feed.Text + TextBox2.Text + "'s " + "character resisted some of the damage."
                GoTo out
            End If
            If Enclass.Text = "Monk" Then
                Enlife.Text = Enlife.Text + 1
                Feed.Text = Feed.Text + TextBox2.Text + "'s " + "character resisted some of the damage."
                GoTo out
            End If
        End If

        If spell = 2 Then
            Enlife.Text = Enlife.Text - 2
            Feed.Text = Feed.Text + TextBox1.Text + "'s character " + "uses magic to create a deck of cards, then throws them at the enemy in anger when they forget how to do card tricks."
            If EnRace.Text = "Elf" And Enclass.Text = "Monk" Then
                Enlife.Text = Enlife.Text + 2
                Feed.Text = Feed.Text + TextBox2.Text + "'s " + "character completely resisted the magical attack."
                GoTo out
            End If
            If EnRace.Text = "Elf" Then
                Enlife.Text = Enlife.Text + 1
                Feed.Text = Feed.Text + TextBox2.Text + "'s " + "character resisted some of the damage."
                GoTo out
            End If
            If Enclass.Text = "Monk" Then
                Enlife.Text = Enlife.Text + 1
                Feed.Text = Feed.Text + TextBox2.Text + "'s " + "character resisted some of the damage."
                GoTo out
            End If
        End If

        ' The healing spell deals no damage, so no resistance is checked.
        If spell = 3 Then
            Life.Text = Life.Text + 1
            Feed.Text = Feed.Text + TextBox1.Text + " casts magic healing donut."
        End If

        ' Unresisted spells and the heal fall through to here, letting an enemy Spellsword answer
        ' in the same tied round.
        If Enclass.Text = "Spellsword" Then
            GoTo enemySpell
        Else
            GoTo out
        End If

enemySpell: 'player alternate effects
        Randomize()
        Dim spell2 As Integer = Int((3 * Rnd()) + 1)
        If spell2 = 1 Then
            Life.Text = Life.Text - 2
            Feed.Text = Feed.Text + TextBox2.Text + "'s character " + "shuffles their feet on carpet and creates a static shock."
            ' This mirrors the player's resistance rules, using Hero1a as race and Hero1b as
            ' class.
            If Hero1a.Text = "Elf" And Hero1b.Text = "Monk" Then
                Life.Text = Life.Text + 2
                Feed.Text = Feed.Text + TextBox1.Text + "'s " + "character completely resisted the magical attack."
                GoTo out
            End If

            If Hero1a.Text = "Elf" Then
                Life.Text = Life.Text + 1
                Feed.Text = Feed.Text + TextBox1.Text + "'s " + "character resisted some of the damage."
                GoTo out
            End If

            If Hero1b.Text = "Monk" Then
                Life.Text = Life.Text + 1
                Feed.Text = Feed.Text + TextBox1.Text + "'s " + "character resisted some of the damage."
                GoTo out
            End If
        End If

        If spell2 = 2 Then
            ' This check always passes, because both routes into enemySpell require Enclass to be
            ' Spellsword.
            If Enclass.Text = "Spellsword" Then
                Enlife.Text = Enlife.Text + 1
                Feed.Text = Feed.Text + TextBox2.Text + "'s " + "character casts magic healing donut."
            End If
        End If

        If spell2 = 3 Then
            Life.Text = Life.Text - 2
            Feed.Text = Feed.Text + TextBox2.Text + "'s " + "character uses magic to create a deck of cards, then throws them at the enemy in anger when they forget how to do card tricks."
            If Hero1a.Text = "Elf" And Hero1b.Text = "Monk" Then
                Life.Text = Life.Text + 2
                Feed.Text = Feed.Text + TextBox1.Text + "'s character" + " completely resisted the magical attack."
                GoTo out
            End If
            If Hero1a.Text = "Elf" Then
                Life.Text = Life.Text + 1
                Feed.Text = Feed.Text + TextBox1.Text + "'s " + "character resisted some of the damage."
                GoTo out
            End If
            If Hero1b.Text = "Monk" Then
                Life.Text = Life.Text + 1
                Feed.Text = Feed.Text + TextBox1.Text + "'s " + "character resisted some of the damage."
                GoTo out
            End If
        End If
        GoTo out
        '===================================================================================================================================

ordered:
        ' Subtracts the player's power from the enemy's life after converting both from text. For
        ' example, Enlife 20 and power 4 leave 16. Feed is then replaced, not appended, because no
        ' tied text applies here.
        Enlife.Text = Enlife.Text - power.Text
        Feed.Text = TextBox1.Text + " attacks. "
        If Hero1a.Text = "Vampire" Then
            Life.Text = Life.Text + 3
            Feed.Text = Feed.Text + TextBox1.Text + "'s " + "Vampire drinks blood and is healed, while singing I'm an emo kid."
        End If

        ' The visibility of enpoisoned doubles as the enemy's poison flag, so poison is applied
        ' once and later Assasin hits add no more.
        If Hero1b.Text = "Assasin" And enpoisoned.Visible = False Then
            Feed.Text = Feed.Text + "The attack was poisoned. Curse you Mercusio..."
            enpoisoned.Visible = True
        End If
        GoTo out
        '================================================================================================================================================================================================================================

enord:
        ' This mirrors ordered for the enemy: Enpower comes off Life, and the enemy's race and
        ' class drive the vampire heal and the poison.
        Life.Text = Life.Text - Enpower.Text
        Feed.Text = TextBox2.Text + " attacks. "
        If EnRace.Text = "Vampire" Then
            Enlife.Text = Enlife.Text + 3
            Feed.Text = Feed.Text + ("The vampire drinks blood and is healed while singing I'm an emo kid.")
        End If
        ' The visibility of poisoned is the player's poison flag, set only on the first poisoned
        ' hit.
        If Enclass.Text = "Assasin" And poisoned.Visible = False Then 'enemy poisons
            Feed.Text = Feed.Text + "The attack was poisoned...curse you Mercusio..."
            poisoned.Visible = True
        End If

out:

        ' Whichever branch led here, Timer4 switches itself off so the round resolves once, and
        ' Timer5 takes over.
        Timer5.Enabled = True
        Timer4.Enabled = False 'battle reset.
    End Sub
End Class
