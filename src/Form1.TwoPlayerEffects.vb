' Runs the end-of-round effects of a two-player fight each time Timer5 ticks, and keeps all game
' state in form controls. The Text of Life, power, Enlife and Enpower holds numbers; Hero1a/EnRace
' hold race names and Hero1b/Enclass hold class names; the visibility of poisoned and enpoisoned
' marks poison. The tick rolls random numbers for race and class specials that change life, power
' or poison and append lines to Feed. It then applies poison damage and checks the player's
' fighter, then the enemy's, for death, bringing in the next fighter from label pairs or ending
' the game with music and the Restart button. Last, it shows the attack buttons and turns its own
' timer off.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Arithmetic on .Text is late-bound: a numeric string minus or plus a number gives a Double
    ''' that is stored back as text, so text that is not a number throws InvalidCastException.
    ''' String plus string concatenates, which is why Feed lines join without spaces unless a
    ''' literal supplies one.
    ''' </summary>
    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
        ' Replaces whatever the feed held before, and every later message in this tick is appended
        ' after this text.
        Feed.Text = "Combat Ends. "

        ' Reseeds the generator from the system timer before the first roll.
        Randomize()

        Dim RandomNumber As Integer
        ' Int(9 * Rnd() + 1) yields a whole number from 1 to 9, so each of the player Wizard's
        ' three spells has a one-in-nine chance and rolls 4 to 9 do nothing here.
        RandomNumber = Int((9 * Rnd()) + 1)

        If Hero1b.Text = "Wizard" Then
            If RandomNumber = 1 Then
                ' The text is converted for the subtraction, so "20" becomes "12".
                Enlife.Text = Enlife.Text - 8
                Feed.Text = Feed.Text + TextBox1.Text + "'s character casts inferno sneezing."
                ' Resistance refunds part of the damage after it lands: an Elf Monk nets 8 − 4 =
                ' 4, an Elf or a Monk alone nets 6, anyone else takes 8. Elf Monk is tested first
                ' because the ElseIf chain stops at the first match.
                If EnRace.Text = "Elf" And Enclass.Text = "Monk" Then
                    Enlife.Text = Enlife.Text + 4
                    Feed.Text = Feed.Text + TextBox2.Text + "'s character greatly resisted the magical attack."
                ElseIf EnRace.Text = "Elf" Then
                    Enlife.Text = Enlife.Text + 2
                    Feed.Text = Feed.Text + TextBox2.Text + "'s character resisted some of the damage."
                ElseIf Enclass.Text = "Monk" Then
                    Enlife.Text = Enlife.Text + 2
                    Feed.Text = Feed.Text + TextBox2.Text + "'s character resisted some of the damage."
                End If
            End If

            If RandomNumber = 2 Then
                ' Snowball hits both sides: the enemy loses 10 (net 6 or 8 after resistance) and
                ' the caster loses 2 with no resistance check.
                Enlife.Text = Enlife.Text - 10
                Life.Text = Life.Text - 2
                Feed.Text = Feed.Text + TextBox1.Text + "'s Wizard casts snowball apocalypse."
                If EnRace.Text = "Elf" And Enclass.Text = "Monk" Then
                    Enlife.Text = Enlife.Text + 4
                    Feed.Text = Feed.Text + TextBox2.Text + "'s character greatly resisted the magical attack."
                ElseIf EnRace.Text = "Elf" Then
                    Enlife.Text = Enlife.Text + 2
                    Feed.Text = Feed.Text + TextBox2.Text + "'s character resisted some of the damage."
                ElseIf Enclass.Text = "Monk" Then
                    Enlife.Text = Enlife.Text + 2
                    Feed.Text = Feed.Text + TextBox2.Text + "'s character resisted some of the damage."
                End If
            End If

            If RandomNumber = 3 Then
                ' Text "5" plus 2 becomes "7"; the boost stays until a new fighter's stats
                ' overwrite power.
                power.Text = power.Text + 2
                Feed.Text = Feed.Text + TextBox1.Text + "'s Wizard casts magic beard, growing evil whiskers and increasing future attack power."
            End If
        End If

        If Enclass.Text = "Wizard" Then
            Randomize()

            ' A fresh 1–9 roll for the enemy Wizard, whose spells sit on 4, 7 and 8, so its
            ' chances do not depend on the player Wizard's roll.
            RandomNumber = Int((9 * Rnd()) + 1)

            If RandomNumber = 4 Then
                ' Mirror of snowball apocalypse: the player loses 10 before resistance and the
                ' enemy caster loses 2.
                Life.Text = Life.Text - 10
                Enlife.Text = Enlife.Text - 2
                Feed.Text = Feed.Text + TextBox2.Text + "'s character casts snowball apocalypse."
                ' Player resistance reads Hero1a as race and Hero1b as class, with the same
                ' refunds of 4 or 2.
                If Hero1a.Text = "Elf" And Hero1b.Text = "Monk" Then
                    Life.Text = Life.Text + 4
                    Feed.Text = Feed.Text + TextBox1.Text + "'s character greatly resisted the attack."
                ElseIf Hero1a.Text = "Elf" Then
                    Life.Text = Life.Text + 2
                    Feed.Text = Feed.Text + TextBox1.Text + "'s character resisted some of the damage."
                ElseIf Hero1b.Text = "Monk" Then
                    Life.Text = Life.Text + 2
                    Feed.Text = Feed.Text + TextBox1.Text + "'s character resisted some of the damage."

                End If
            End If

            If RandomNumber = 7 Then
                Life.Text = Life.Text - 8
                Feed.Text = Feed.Text + TextBox2.Text + "'s character casts inferno sneezing."
                If Hero1a.Text = "Elf" And Hero1b.Text = "Monk" Then
                    Life.Text = Life.Text + 4
                    Feed.Text = Feed.Text + TextBox1.Text + "'s character greatly resisted the attack."
                ElseIf Hero1a.Text = "Elf" Then
                    Life.Text = Life.Text + 2
                    Feed.Text = Feed.Text + TextBox1.Text + "'s character resisted some of the damage."
                ElseIf Hero1b.Text = "Monk" Then
                    Life.Text = Life.Text + 2
                    Feed.Text = Feed.Text + TextBox1.Text + "'s character resisted some of the damage."
                End If
            End If

            If RandomNumber = 8 Then
                ' Raises the enemy's power by 2 for later attacks.
                Enpower.Text = Enpower.Text + 2
                Feed.Text = Feed.Text + TextBox2.Text + "'s character casts magic beard, growing evil whiskers and increasing future attack power."
            End If
        End If

        ' From here through the player Archer check, each passive fires every tick with no roll
        ' and moves life by exactly 1.
        If Enclass.Text = "Druid" Then
            Feed.Text = Feed.Text + TextBox2.Text + "'s Druid uses healing berries, smokes pot, rolls around on the forest floor, and acts like a dirty hippie."
            Enlife.Text = Enlife.Text + 1
        End If


        If Enclass.Text = "Archer" Then
            Feed.Text = Feed.Text + TextBox2.Text + "'s character throws a quiver of unspent arrows at the enemy in futile frustration and angst."
            ' An enemy Archer costs the player 1 life every tick.
            Life.Text = Life.Text - 1
        End If

        If EnRace.Text = "Troll" Then
            ' A Troll race heals its own side by 1 every tick.
            Enlife.Text = Enlife.Text + 1
            Feed.Text = Feed.Text + TextBox2.Text + "'s Troll posts mean spirited comments on the internet and sends people Rick Astley vidoes, restoring health."
        End If

        If Hero1a.Text = "Troll" Then
            Life.Text = Life.Text + 1
            Feed.Text = Feed.Text + TextBox1.Text + "'s Troll posts mean spirited comments on the internet and sends people Rick Astley vidoes, restoring health."
        End If

        If Hero1b.Text = "Druid" Then
            Feed.Text = Feed.Text + TextBox1.Text + "'s Druid uses healing berries, smokes pot, rolls around on the forest floor, and acts like a dirty hippie."
            Life.Text = Life.Text + 1
        End If

        If Hero1b.Text = "Archer" Then
            Feed.Text = Feed.Text + TextBox1.Text + "'s Archer throws a quiver of unspent arrows at the enemy in futile frustration and angst."
            ' A player Archer costs the enemy 1 life every tick, mirroring the enemy Archer check.
            Enlife.Text = Enlife.Text - 1

        End If

        Randomize()
        Dim RNumber As Integer
        ' Int(10 * Rnd() + 1) yields 1 to 10; the specials below reroll before each group, so one
        ' group's result does not decide another's.
        RNumber = Int((10 * Rnd()) + 1)

        If RNumber = 1 And Hero1a.Text = "Naga" Then
            ' An Elf enemy blocks the poison; otherwise enpoisoned is shown, which the poison step
            ' near the end turns into 2 damage per tick until a Paladin or a death hides it.
            If EnRace.Text = "Elf" Then
                Feed.Text = Feed.Text + TextBox1.Text + "'s Naga spits venemous lies, but Elvish ears and good cheer make them immune."
            Else
                enpoisoned.Visible = True
                Feed.Text = Feed.Text + TextBox1.Text + "'s Naga eats expired chinese food and then vomits at the enemy."
            End If
        End If

        If RNumber = 10 And Hero1a.Text = "Naga" Then
            ' The squeeze is a flat 3 damage with no resistance check.
            Enlife.Text = Enlife.Text - 3
            Feed.Text = Feed.Text + TextBox1.Text + "'s Naga forms a relationship with the other character and gets really clingy...and starts to squeeze and squeeze."
        End If

        Randomize()
        RNumber = Int((10 * Rnd()) + 1)

        If RNumber = 7 And Hero1b.Text = "Lich" Then
            Feed.Text = Feed.Text + TextBox1.Text + "'s Lich goes 'Voldermort' and casts green ray of death."
            ' Lich damage is chosen by resistance instead of refunded: 7 for an Elf Monk, 14 for
            ' an Elf or a Monk, 30 otherwise, which takes a full-life Ogre Warrior from 31 to 1.
            If EnRace.Text = "Elf" And Enclass.Text = "Monk" Then
                Enlife.Text = Enlife.Text - 7
                Feed.Text = Feed.Text + TextBox2.Text + "'s character has considerable resistance."
            ElseIf EnRace.Text = "Elf" Or Enclass.Text = "Monk" Then
                Enlife.Text = Enlife.Text - 14
                Feed.Text = Feed.Text + TextBox2.Text + "'s character has some resistance."
            Else
                Feed.Text = Feed.Text + "The spell is deadly."
                Enlife.Text = Enlife.Text - 30
            End If
        End If


        Randomize()
        RNumber = Int((10 * Rnd()) + 1)

        ' The enemy Lich fires on a 2 and the player's on a 7; the resistance table is the same.
        If RNumber = 2 And Enclass.Text = "Lich" Then
            Feed.Text = Feed.Text + TextBox2.Text + "'s Lich goes 'Voldermort' and casts green ray of death."
            If Hero1a.Text = "Elf" And Hero1b.Text = "Monk" Then
                Life.Text = Life.Text - 7
                Feed.Text = Feed.Text + "The spell was resisted considerably."
            ElseIf Hero1a.Text = "Elf" Or Hero1b.Text = "Monk" Then
                Life.Text = Life.Text - 14
                Feed.Text = Feed.Text + "The spell was met with minor resistance."
            Else
                Feed.Text = Feed.Text + "The spell is deadly."
                Life.Text = Life.Text - 30
            End If
        End If

        Randomize()
        RNumber = Int((10 * Rnd()) + 1)

        If RNumber = 5 And Hero1b.Text = "Paladin" Then
            ' On a 5 the player's Paladin clears its own poison and heals 1.
            poisoned.Visible = False
            Life.Text = Life.Text + 1
            Feed.Text = Feed.Text + TextBox1.Text + "'s Paladin drinks vitamin fizzy water."
        End If

        Randomize()
        RNumber = Int((10 * Rnd()) + 1)

        If RNumber = 3 And Enclass.Text = "Paladin" Then
            ' On a 3 the enemy's Paladin clears its own poison and heals 1.
            enpoisoned.Visible = False
            Enlife.Text = Enlife.Text + 1
            Feed.Text = Feed.Text + TextBox2.Text + "'s Paladin drinks vitamin fizzy water."
        End If

        Randomize()
        ' One roll covers all four player Darkspawn outcomes (3, 4, 9 and 2), so at most one of
        ' them happens per tick; other values do nothing.
        RNumber = Int((10 * Rnd()) + 1)

        If RNumber = 3 And Hero1a.Text = "Darkspawn" Then
            Feed.Text = Feed.Text + TextBox1.Text + "'s Darkspawn feels guilty about the fighting, betrays them, and heals the other fighter."
            ' This heals the enemy, not the Darkspawn's own side.
            Enlife.Text = Enlife.Text + 3
        End If
        If RNumber = 4 And Hero1a.Text = "Darkspawn" Then
            Feed.Text = Feed.Text + TextBox1.Text + "'s Darkspawn writes a love letter to Satan in its own blood, losing health."
            Life.Text = Life.Text - 2
        End If
        If RNumber = 9 And Hero1a.Text = "Darkspawn" Then
            Feed.Text = Feed.Text + TextBox1.Text + "'s Darkspawn enters a hot sauce eating contest, but forgot about its ulcers, effectively becoming poisoned."
            poisoned.Visible = True
        End If
        If RNumber = 2 And Hero1a.Text = "Darkspawn" Then
            Feed.Text = Feed.Text + TextBox1.Text + "'s Darkspawn giggles, sneaks up behind the enemy and casts inflict minor injuries."
            ' Either a Monk class or an Elf race blocks the 1 damage completely.
            If Enclass.Text = "Monk" Or EnRace.Text = "Elf" Then
                Feed.Text = Feed.Text + "The spell was harmlessly deflected."
            Else
                Enlife.Text = Enlife.Text - 1
            End If
        End If


        Randomize()
        ' The enemy Darkspawn has its own roll, with outcomes on 2, 6, 3 and 9.
        RNumber = Int((10 * Rnd()) + 1)

        If RNumber = 2 And EnRace.Text = "Darkspawn" Then
            Feed.Text = Feed.Text + TextBox2.Text + "'s Darkspawn enteres a hot sauce eating contest, but forgot about its ulcers, effectively becoming poisoned."
            enpoisoned.Visible = True
        End If
        If RNumber = 6 And EnRace.Text = "Darkspawn" Then
            Feed.Text = Feed.Text + TextBox2.Text + "'s Darkspawn feels guilty about the fighting, betrays them, and heals the other fighter."
            Life.Text = Life.Text + 3
        End If
        If RNumber = 3 And EnRace.Text = "Darkspawn" Then
            Feed.Text = Feed.Text + TextBox2.Text + "'s Darkspawn writes a love letter to Satan in its own blood, losing health."
            Enlife.Text = Enlife.Text - 2
        End If
        If RNumber = 9 And EnRace.Text = "Darkspawn" Then
            Feed.Text = Feed.Text + TextBox2.Text + "'s Darkspawn giggles, sneaks up behind the enemy and casts inflict minor injuries."
            If Hero1b.Text = "Monk" Or Hero1a.Text = "Elf" Then
                Feed.Text = Feed.Text + "The spell was hamlessly deflected."
            Else
                Life.Text = Life.Text - 1
            End If
        End If

        Randomize()
        ' Both player Merfolk outcomes share this roll: 2 for the song, 4 for the power gain.
        RNumber = Int((10 * Rnd()) + 1)

        If RNumber = 2 And Hero1a.Text = "Merfolk" Then
            If EnRace.Text = "Elf" Then
                Feed.Text = Feed.Text + TextBox1.Text + "'s Merfolk uses lusty Siren Song, but Elven ears do not hear it, because Elves are eunachs."
            Else
                Feed.Text = Feed.Text + TextBox1.Text + "'s Merfolk sings lusty siren song, reducing their enemy's will to fight."
                ' Lowers the enemy's power by 1 with no lower bound, so repeated songs can push a
                ' low value such as a Wizard's 1 below zero.
                Enpower.Text = Enpower.Text - 1
            End If
        End If


        If RNumber = 4 And Hero1a.Text = "Merfolk" Then
            Feed.Text = Feed.Text + TextBox1.Text + "'s Merfolk casts Tsunami, killing thousands of people in Asia and increasing its attack power by two points."
            power.Text = power.Text + 2
        End If

        Randomize()
        ' Enemy Merfolk share one roll: 3 for the song, which an Elf player ignores, and 5 for the
        ' power gain.
        RNumber = Int((10 * Rnd()) + 1)

        If RNumber = 3 And EnRace.Text = "Merfolk" Then
            If Hero1a.Text = "Elf" Then
                Feed.Text = Feed.Text + TextBox2.Text + "'s Merfolk uses lusty Siren Song, but Elven ears do not hear it, because Elves are Eunachs."
            Else
                Feed.Text = Feed.Text + TextBox2.Text + "'s Merlkfolk sings a lusty siren song, reducing their enemy's will to fight."
                power.Text = power.Text - 1
            End If
        End If


        If RNumber = 5 And EnRace.Text = "Merfolk" Then
            Feed.Text = Feed.Text + TextBox2.Text + "'s Tsunami, killing thousands of people in Asia and increasing its attack power by two points.."
            Enpower.Text = Enpower.Text + 2
        End If

        Randomize()
        ' Enemy Naga outcomes share one roll: 2 for poison, which an Elf player blocks, and 8 for
        ' a flat 3 damage.
        RNumber = Int((10 * Rnd()) + 1)
        If RNumber = 2 And EnRace.Text = "Naga" Then

            If Hero1a.Text = "Elf" Then
                Feed.Text = Feed.Text + TextBox2.Text + "'s Naga spits venemous lies, but Elvish ears and good cheer make them immune."
            Else
                poisoned.Visible = True
                Feed.Text = Feed.Text + TextBox2.Text + "'s Naga eats expired chinese food and then vomits at the enemy.."
            End If
        End If
        If RNumber = 8 And EnRace.Text = "Naga" Then
            Life.Text = Life.Text - 3
            Feed.Text = Feed.Text + TextBox2.Text + "'s Naga forms a relationship with the other character and gets really clingy...and starts to squeeze and squeeze."
        End If


        Randomize()
        ' On a 3 the player's Paladin deals 1 to the enemy and also clears its own poison.
        RNumber = Int((10 * Rnd()) + 1)

        If RNumber = 3 And Hero1b.Text = "Paladin" Then
            poisoned.Visible = False
            Enlife.Text = Enlife.Text - 1
            Feed.Text = Feed.Text + TextBox1.Text + "'s Paladin casts holy hand grenade and tosses it at the enemy."
        End If


        Randomize()
        RNumber = Int((10 * Rnd()) + 1)
        ' On a 4 the enemy's Paladin deals 1 to the player and clears its own poison.
        If RNumber = 4 And Enclass.Text = "Paladin" Then
            enpoisoned.Visible = False
            Life.Text = Life.Text - 1
            Feed.Text = Feed.Text + TextBox2.Text + "'s Paladin casts holy hand grenade and throws it at the enemy."
        End If


        Randomize()
        ' This Darkspawn heal uses a separate roll, so it can land in the same tick as one of the
        ' Darkspawn outcomes above.
        RNumber = Int((10 * Rnd()) + 1)
        If RNumber = 8 And Hero1a.Text = "Darkspawn" Then
            Feed.Text = Feed.Text + TextBox1.Text + "'s Darkspawn volunteers at an animal shelter and eats all the kittens and puppies, restoring health."
            Life.Text = Life.Text + 1
        End If


        Randomize()
        RNumber = Int((10 * Rnd()) + 1)
        If RNumber = 8 And EnRace.Text = "Darkspawn" Then
            Feed.Text = Feed.Text + TextBox2.Text + "'s Darkspawn volunteers at an animal shelter and eats all the kittens and puppies, restoring health."
            Enlife.Text = Enlife.Text + 1
        End If

        Randomize()
        RNumber = Int((10 * Rnd()) + 1)

        Randomize()
        RNumber = Int((10 * Rnd()) + 1)

        Randomize()
        RNumber = Int((10 * Rnd()) + 1)


        ' Poison resolves after every special, so poison applied this tick already costs 2 now,
        ' and a Paladin cure earlier in the tick spares that side.
        If poisoned.Visible = True Then
            Feed.Text = Feed.Text + "The poison takes its toll on " + TextBox1.Text + "s character."
            Life.Text = Life.Text - 2
        End If
        If enpoisoned.Visible = True Then
            Feed.Text = Feed.Text + "The poison takes its toll on " + TextBox2.Text + "s character."
            Enlife.Text = Enlife.Text - 2
        End If

        ' Compares the text numerically. The player's death is handled before the enemy's, so a
        ' draw can only be declared here.
        If Life.Text < 1 Then
            Feed.Text = Feed.Text + "Your character is dead."
            poisoned.Visible = False
            ' Label5 reading "Dead" means the fighter now falling is the player's last one.
            If Label5.Text = "Dead" Then
                ' A draw needs the enemy's last fighter already marked and the enemy's life also
                ' below 1 in this same tick.
                If Label11.Text = "Dead" And Enlife.Text < 1 Then
                    Feed.Text = Feed.Text + "Both teams are dead. The game is a draw."
                    AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps2/ffxii_game_over.mid"
                    Restart.Visible = True
                    ' Skips the enemy death checks and the next-round prompt and goes straight to
                    ' stopping the timer.
                    GoTo EndRound

                End If
                ' & and + both concatenate here because both operands are strings.
                Feed.Text = Feed.Text + TextBox1.Text & "'s team has lost."
                AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps1/ff7-AGreatSuccess.mid"
                Restart.Visible = True
                GoTo EndRound
            End If

            ' Label3 is set on the first death. On the second, Label5 becomes the marker, but only
            ' after the first-death branch below has already read it as the second fighter's race.
            If Label3.Text = "Dead" Then
                ' Setting URL on the media player control switches the music; the draw, the loss
                ' and each replacement pick their own track.
                AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps1/ff9ambus.mid"
                Label5.Text = "Dead"
                ' The third fighter's race and class come from Label7 and Label8.
                Hero1a.Text = Label7.Text
                Hero1b.Text = Label8.Text

                ' Base stats by race, for example an Orc gets 17 life and 6 power. If the race
                ' matches no listed name, life and power keep their old values, including the dead
                ' fighter's life below 1.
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

                If Hero1b.Text = "Cleric" Then

                End If

                ' Class modifiers adjust the race base: an Orc Warrior ends at 17 + 1 = 18 life
                ' and 6 + 2 = 8 power, and an Ogre Wizard at 30 − 2 = 28 life and 7 − 3 = 4 power.
                ' Cleric, Assasin and Archer add nothing.
                If Hero1b.Text = "Warrior" Then
                    power.Text = power.Text + 2
                    Life.Text = Life.Text + 1
                End If

                If Hero1b.Text = "Paladin" Then
                    Life.Text = Life.Text + 5
                End If

                If Hero1b.Text = "Assasin" Then

                End If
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


            Else
                ' First death: marks Label3 and brings in the second fighter from Label5 and
                ' Label6.
                Label3.Text = "Dead"
                AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps1/bat.mid"

                Hero1a.Text = Label5.Text
                Hero1b.Text = Label6.Text


                ' Same race table and class modifiers as the branch above; a change to fighter
                ' stats has to be repeated in all four copies of this table.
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

            End If
        End If

        ' Runs after any player replacement, so a tick that kills both current fighters replaces
        ' both, unless the player's team has already ended the game.
        If Enlife.Text < 1 Then

            Feed.Text = Feed.Text + TextBox2.Text + "'s character is dead."
            enpoisoned.Visible = False

            ' Label11 reading "Dead" means the enemy's last fighter has fallen, so the game ends
            ' with the enemy's loss.
            If Label11.Text = "Dead" Then
                Feed.Text = Feed.Text + TextBox2.Text + "'s team is dead. They've lost..."
                Restart.Visible = True
                AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps1/ff7-AGreatSuccess.mid"
                GoTo EndRound
            End If


            ' Once Label9 is marked, the second enemy death sets Label11 and loads the third
            ' fighter from Label13 and Label14.
            If Label9.Text = "Dead" Then
                Label11.Text = "Dead"
                AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps1/Final_Fantasy_II_-_Battle.mid"
                EnRace.Text = Label13.Text
                Enclass.Text = Label14.Text
                ' Base stats by enemy race, for example a Dwarf starts at 25 life and 4 power; an
                ' unlisted race leaves Enlife and Enpower unchanged.
                If EnRace.Text = "Human" Then
                    Enlife.Text = 20
                    Enpower.Text = 5
                End If
                If EnRace.Text = "Vampire" Then
                    Enlife.Text = 15
                    Enpower.Text = 4
                End If
                If EnRace.Text = "Dwarf" Then
                    Enlife.Text = 25
                    Enpower.Text = 4
                End If
                If EnRace.Text = "Elf" Then
                    Enlife.Text = 15
                    Enpower.Text = 5
                End If
                If EnRace.Text = "Orc" Then
                    Enlife.Text = 17
                    Enpower.Text = 6
                End If
                If EnRace.Text = "Ogre" Then
                    Enlife.Text = 30
                    Enpower.Text = 7
                End If
                If EnRace.Text = "Darkspawn" Then
                    Enlife.Text = 21
                    Enpower.Text = 6
                End If
                If EnRace.Text = "Merfolk" Then
                    Enlife.Text = 18
                    Enpower.Text = 4
                End If
                If EnRace.Text = "Troll" Then
                    Enlife.Text = 10
                    Enpower.Text = 5
                End If
                If EnRace.Text = "Naga" Then
                    Enlife.Text = 15
                    Enpower.Text = 5
                End If

                If Enclass.Text = "Cleric" Then

                End If

                ' Class modifiers work as for the player: an enemy Dwarf Paladin ends at 25 + 5 =
                ' 30 life with 4 power.
                If Enclass.Text = "Warrior" Then
                    Enpower.Text = Enpower.Text + 2
                    Enlife.Text = Enlife.Text + 1
                End If

                If Enclass.Text = "Paladin" Then
                    Enlife.Text = Enlife.Text + 5
                End If

                If Enclass.Text = "Assasin" Then

                End If
                If Enclass.Text = "Wizard" Then
                    Enpower.Text = Enpower.Text - 3
                    Enlife.Text = Enlife.Text - 2
                End If
                If Enclass.Text = "Monk" Then
                    Enpower.Text = Enpower.Text + 1

                End If
                If Enclass.Text = "Druid" Then
                    Enlife.Text = Enlife.Text + 1

                End If
                If Enclass.Text = "Archer" Then


                End If
                If Enclass.Text = "Lich" Then
                    Enlife.Text = Enlife.Text - 1

                End If
                If Enclass.Text = "Spellsword" Then
                    Enpower.Text = Enpower.Text + 1

                End If

            Else


                ' First enemy death: Label9 is marked and the second fighter's race and class are
                ' read from Label11 and Label12. Label11 is then the marker tested above on the
                ' next death.
                Label9.Text = "Dead"
                AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps2/Battle_in_the_Dungeon_2.mid"
                EnRace.Text = Label11.Text
                Enclass.Text = Label12.Text


                If EnRace.Text = "Human" Then
                    Enlife.Text = 20
                    Enpower.Text = 5
                End If
                If EnRace.Text = "Vampire" Then
                    Enlife.Text = 15
                    Enpower.Text = 4
                End If
                If EnRace.Text = "Dwarf" Then
                    Enlife.Text = 25
                    Enpower.Text = 4
                End If
                If EnRace.Text = "Elf" Then
                    Enlife.Text = 15
                    Enpower.Text = 5
                End If
                If EnRace.Text = "Orc" Then
                    Enlife.Text = 17
                    Enpower.Text = 6
                End If
                If EnRace.Text = "Ogre" Then
                    Enlife.Text = 30
                    Enpower.Text = 7
                End If
                If EnRace.Text = "Darkspawn" Then
                    Enlife.Text = 21
                    Enpower.Text = 6
                End If
                If EnRace.Text = "Merfolk" Then
                    Enlife.Text = 18
                    Enpower.Text = 4
                End If
                If EnRace.Text = "Troll" Then
                    Enlife.Text = 10
                    Enpower.Text = 5
                End If
                If EnRace.Text = "Naga" Then
                    Enlife.Text = 15
                    Enpower.Text = 5
                End If

                If Enclass.Text = "Cleric" Then

                End If

                If Enclass.Text = "Warrior" Then
                    Enpower.Text = Enpower.Text + 2
                    Enlife.Text = Enlife.Text + 1
                End If

                If Enclass.Text = "Paladin" Then
                    Enlife.Text = Enlife.Text + 5
                End If

                If Enclass.Text = "Assasin" Then

                End If
                If Enclass.Text = "Wizard" Then
                    Enpower.Text = Enpower.Text - 3
                    Enlife.Text = Enlife.Text - 2
                End If
                If Enclass.Text = "Monk" Then
                    Enpower.Text = Enpower.Text + 1

                End If
                If Enclass.Text = "Druid" Then
                    Enlife.Text = Enlife.Text + 1

                End If
                If Enclass.Text = "Archer" Then


                End If
                If Enclass.Text = "Lich" Then
                    Enlife.Text = Enlife.Text - 1

                End If
                If Enclass.Text = "Spellsword" Then
                    Enpower.Text = Enpower.Text + 1

                End If

            End If
        End If

        ' Reached only when no game-ending branch jumped away; the prompt and the four attack
        ' buttons set up the next round.
        Feed.Text = Feed.Text + TextBox1.Text + ", you may begin the next round when ready."
        at1.Visible = True
        at2.Visible = True
        at4.Visible = True
        at3.Visible = True

EndRound:
        ' Both the normal path and every game-ending GoTo land here, so the timer is always
        ' switched off and this handler runs once each time it is enabled.
        Timer5.Enabled = False


    End Sub


End Class
