' Resolves the end of one combat round when Timer3 fires. It rebuilds the Feed text and rolls
' class spells and race abilities for both sides, which change the numbers kept as text in the
' Life, power, Enlife and Enpower labels. It then applies poison and handles deaths. All state
' lives in controls: poison is a label's Visible flag, and Label3, Label5, Label9 and Label11
' reading "Dead" count fallen team members. A fallen character is replaced from other labels (hero
' side) or by a random roll (enemy side), and every path ends by disabling Timer3 so each enabling
' resolves exactly one round.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Arithmetic on the .Text properties relies on Visual Basic's implicit conversion: the text is
    ''' read as a number, changed, and written back as text, so these labels must hold numeric text
    ''' whenever this handler runs.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        ' Feed is overwritten rather than appended, so it shows only this round's events; every
        ' message below is concatenated onto this opening text.
        Feed.Text = "Combat Ends. "
        ' Randomize reseeds Rnd from the system timer; it is called again before most rolls below.
        Randomize()
        ' Nummage ends up from 1 to 9: Rnd returns a value in [0,1), so 9*Rnd()+1 lies in [1,10)
        ' and Int truncates it. Each spell matches one value, so each has a 1 in 9 chance, and
        ' most rolls cast nothing.
        Dim Nummage As Integer
        'WIZARD spells
        Nummage = Int((9 * Rnd()) + 1)
        ' The hero's class is read from Hero1b; only rolls 1, 2 and 3 produce a hero spell.
        If Hero1b.Text = "Wizard" Then
            ' Fireball deals 8, and resistance is added back afterward. Against an Elf Monk the
            ' net damage is 8-4=4; against an Elf or a Monk alone it is 8-2=6.
            If Nummage = 1 Then
                Enlife.Text = Enlife.Text - 8
                Feed.Text = Feed.Text & "You cast blazing fireball."

                ' The combined Elf-and-Monk test comes first so that an Elf Monk gets only the +4
                ' refund and never also a +2 branch.
                If EnRace.Text = "Elf" And Enclass.Text = "Monk" Then
                    Enlife.Text = Enlife.Text + 4
                    Feed.Text = Feed.Text & "Enemy character greatly resisted the magical attack."
                ElseIf EnRace.Text = "Elf" Then
                    Enlife.Text = Enlife.Text + 2
                    Feed.Text = Feed.Text & "Enemy character resisted some of the damage."
                ElseIf Enclass.Text = "Monk" Then
                    Enlife.Text = Enlife.Text + 2
                    Feed.Text = Feed.Text & "Enemy character resisted some of the damage."
                End If
            End If
            ' Ice implosion deals 10 to the enemy but also costs the caster 2 Life; against an Elf
            ' enemy the net enemy loss is 8.
            If Nummage = 2 Then
                Enlife.Text = Enlife.Text - 10
                Life.Text = Life.Text - 2
                Feed.Text = Feed.Text & "You cast ice implosion."
                If EnRace.Text = "Elf" And Enclass.Text = "Monk" Then
                    Enlife.Text = Enlife.Text + 4
                    Feed.Text = Feed.Text & "Enemy character greatly resisted the magical attack."
                ElseIf EnRace.Text = "Elf" Then
                    Enlife.Text = Enlife.Text + 2
                    Feed.Text = Feed.Text & "Enemy character resisted some of the damage."
                ElseIf Enclass.Text = "Monk" Then
                    Enlife.Text = Enlife.Text + 2
                    Feed.Text = Feed.Text & "Enemy character resisted some of the damage."
                End If
            End If
            ' The power bonus stays until a new hero is loaded, because loading resets power from
            ' the race table.
            If Nummage = 3 Then
                power.Text = power.Text + 2
                Feed.Text = Feed.Text & "You cast magic dagger and inceases future attack power."
            End If
        End If
        ' The enemy wizard makes its own roll, independent of the hero's, and acts only on 4, 7 or
        ' 8, each a 1 in 9 chance.
        If Enclass.Text = "Wizard" Then
            Randomize()
            Nummage = Int((9 * Rnd()) + 1)
            ' The enemy's ice implosion mirrors the hero's: 10 to the hero, 2 backlash to Enlife.
            If Nummage = 4 Then
                Life.Text = Life.Text - 10
                Enlife.Text = Enlife.Text - 2
                Feed.Text = Feed.Text & "Enemy casts ice implosion."
                ' The hero's resistance uses Hero1a for race and Hero1b for class, mirroring
                ' EnRace and Enclass on the enemy side.
                If Hero1a.Text = "Elf" And Hero1b.Text = "Monk" Then
                    Life.Text = Life.Text + 4
                    Feed.Text = Feed.Text & "Your character greatly resisted the attack."
                ElseIf Hero1a.Text = "Elf" Then
                    Life.Text = Life.Text + 2
                    Feed.Text = Feed.Text & "Your character resisted some of the damage."
                ElseIf Hero1b.Text = "Monk" Then
                    Life.Text = Life.Text + 2
                    Feed.Text = Feed.Text & "Your character resisted some of the damage."
                End If
            End If
            ' An enemy fireball deals 8 to the hero, reduced by 4 for an Elf Monk or by 2 for an
            ' Elf or a Monk alone.
            If Nummage = 7 Then
                Life.Text = Life.Text - 8
                Feed.Text = Feed.Text & "Enemy casts blazing fireball."
                If Hero1a.Text = "Elf" And Hero1b.Text = "Monk" Then
                    Life.Text = Life.Text + 4
                    Feed.Text = Feed.Text & "Your character greatly resisted the attack."
                ElseIf Hero1a.Text = "Elf" Then
                    Life.Text = Life.Text + 2
                    Feed.Text = Feed.Text & "Your character resisted some of the damage."
                ElseIf Hero1b.Text = "Monk" Then
                    Life.Text = Life.Text + 2
                    Feed.Text = Feed.Text & "Your character resisted some of the damage."
                End If
            End If
            ' A raised Enpower persists until a new enemy is rolled, which resets it from the race
            ' table.
            If Nummage = 8 Then
                Enpower.Text = Enpower.Text + 2
                Feed.Text = Feed.Text & "Enemy casts magic dagger and increases future attack power."
            End If
        End If

        ' The class and race passives from here on apply every round with no roll.
        If Enclass.Text = "Druid" Then
            Feed.Text = Feed.Text & "The enemy uses healing berries."
            Enlife.Text = Enlife.Text + 1
        End If
        If Enclass.Text = "Archer" Then
            Feed.Text = Feed.Text & "The enemy uses magic arrow."
            Life.Text = Life.Text - 1
        End If
        ' Troll regeneration adds 1 per round whatever the class.
        If EnRace.Text = "Troll" Then
            Enlife.Text = Enlife.Text + 1
            Feed.Text = Feed.Text & "Enemy troll regenerates health."
        End If

        ' The same passives apply on the hero side; a Troll Druid hero gains 2 Life per round.
        If Hero1a.Text = "Troll" Then
            Life.Text = Life.Text + 1
            Feed.Text = Feed.Text & "Your troll regenerates health."
        End If
        If Hero1b.Text = "Druid" Then
            Feed.Text = Feed.Text & "You use healing berries"
            Life.Text = Life.Text + 1
        End If
        If Hero1b.Text = "Archer" Then
            Feed.Text = Feed.Text & "You use magic arrow."
            Enlife.Text = Enlife.Text - 1
        End If

        'Race Items
        Dim Numitem As Integer
        '1
        Randomize()
        ' Numitem is a roll from 1 to 10. Each numbered block rerolls, so every ability below has
        ' its own independent 1 in 10 chance, tied to the specific value it checks.
        Numitem = Int((10 * Rnd()) + 1)
        ' Venom only sets the enpoisoned flag; the damage is dealt later in the poison step of
        ' this same tick. Elf targets are immune.
        If Numitem = 1 AndAlso Hero1a.Text = "Naga" Then
            If EnRace.Text = "Elf" Then
                Feed.Text = Feed.Text & "Your Naga spits venom, but Elves are immune."
            Else
                enpoisoned.Visible = True
                Feed.Text = Feed.Text & "Your Naga spits venom and poisons the enemy."
            End If
        End If
        '2
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' The enemy's venom sets the hero's poisoned flag unless the hero's race is Elf.
        If Numitem = 2 AndAlso EnRace.Text = "Naga" Then
            If Hero1a.Text = "Elf" Then
                Feed.Text = Feed.Text & "The enemy Naga spits venom, but your Elf is immune."
            Else
                poisoned.Visible = True
                Feed.Text = Feed.Text & "The enemy Naga spits vemon and poisons you."
            End If
        End If
        '3
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' Soul annihilation has three damage tiers: 7 against an Elf Monk, 14 against an Elf or a
        ' Monk, and 30 otherwise. A 20-Life Human falls to -10 and dies in the death step below.
        If Numitem = 7 AndAlso Hero1b.Text = "Lich" Then
            Feed.Text = Feed.Text & "You cast soul annihilation."
            ' Because the Elf-and-Monk case is caught first, the Or branch only ever sees a target
            ' with exactly one of the two traits.
            If EnRace.Text = "Elf" And Enclass.Text = "Monk" Then
                Enlife.Text = Enlife.Text - 7
                Feed.Text = Feed.Text & "Enemy has considerable resistance."
            ElseIf EnRace.Text = "Elf" Or Enclass.Text = "Monk" Then
                Enlife.Text = Enlife.Text - 14
                Feed.Text = Feed.Text & "Enemy has some resistance."
            Else
                Feed.Text = Feed.Text & "Enemy's soul is completely destroyed."
                Enlife.Text = Enlife.Text - 30

            End If
        End If
        '4
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' The enemy Lich uses the same tiers against the hero, with Hero1a as race and Hero1b as
        ' class.
        If Numitem = 2 AndAlso Enclass.Text = "Lich" Then
            Feed.Text = Feed.Text & "The enemy casts soul annihilation."
            If Hero1a.Text = "Elf" And Hero1b.Text = "Monk" Then
                Life.Text = Life.Text - 7
                Feed.Text = Feed.Text & "You have considerable resistance."
            ElseIf Hero1a.Text = "Elf" Or Hero1b.Text = "Monk" Then
                Life.Text = Life.Text - 14
                Feed.Text = Feed.Text & "You have some resistance."
            Else
                Feed.Text = Feed.Text & "Your soul is completely destroyed."
                Life.Text = Life.Text - 30

            End If
        End If
        '5
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' Revitalize clears poison before the poison step runs, so a cure this tick also prevents
        ' this tick's poison damage.
        If Numitem = 5 AndAlso Hero1b.Text = "Paladin" Then
            poisoned.Visible = False
            Life.Text = Life.Text + 1
            Feed.Text = Feed.Text & "You cast revatalize."
        End If
        '6
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' The enemy Paladin's cure clears enpoisoned and adds 1 to Enlife.
        If Numitem = 3 AndAlso Enclass.Text = "Paladin" Then
            enpoisoned.Visible = False
            Enlife.Text = Enlife.Text + 1
            Feed.Text = Feed.Text & "The enemy casts revatalize."
        End If
        '7
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' This ability is tied to the hero's own race and helps the enemy, adding 3 to Enlife.
        If Numitem = 3 AndAlso Hero1a.Text = "Darkspawn" Then
            Feed.Text = Feed.Text & "Your Darkspawn feels guilty about the fighting, betrays you, and heals the enemy."
            Enlife.Text = Enlife.Text + 3
        End If
        '8
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' The mirror case: an enemy Darkspawn heals the hero by 3.
        If Numitem = 6 AndAlso EnRace.Text = "Darkspawn" Then
            Feed.Text = Feed.Text & "The enemy Darkspawn feels guilty about the fighting, betrays them, and heals you."
            Life.Text = Life.Text + 3
        End If
        '9
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' Siren song lowers Enpower by 1 for the rest of this enemy's life; Elf enemies ignore it.
        If Numitem = 2 AndAlso Hero1a.Text = "Merfolk" Then
            If EnRace.Text = "Elf" Then
                Feed.Text = Feed.Text & "You use Siren Song, but Elven ears do not hear it."
            Else
                Feed.Text = Feed.Text & "Your merfolk sings siren song, reducing the enemy's will to fight."
                Enpower.Text = Enpower.Text - 1
            End If
        End If
        '10
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' The enemy's siren song lowers the hero's power by 1 unless the hero is an Elf.
        If Numitem = 3 AndAlso EnRace.Text = "Merfolk" Then
            If Hero1a.Text = "Elf" Then
                Feed.Text = Feed.Text & "The enemy uses Siren Song, but Elven ears do not hear it."
            Else
                Feed.Text = Feed.Text & "The enemy merlkfolk sings a siren song, reducing your will to fight."
                power.Text = power.Text - 1
            End If
        End If
        '11
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' This is a second revitalize chance on a different value. Both Paladin rolls can hit in
        ' the same tick, giving +2 Life.
        If Numitem = 3 AndAlso Hero1b.Text = "Paladin" Then
            poisoned.Visible = False
            Life.Text = Life.Text + 1
            Feed.Text = Feed.Text & "You cast revatalize."
        End If
        '12
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' Likewise, an enemy Paladin gets a second independent cure chance each tick.
        If Numitem = 4 AndAlso Enclass.Text = "Paladin" Then
            enpoisoned.Visible = False
            Enlife.Text = Enlife.Text + 1
            Feed.Text = Feed.Text & "The enemy casts revatalize."
        End If
        '13
        Randomize()
        ' One roll feeds four hero Darkspawn outcomes (9, 2, 5, 4), so at most one of them happens
        ' per tick, each with a 1 in 10 chance.
        Numitem = Int((10 * Rnd()) + 1)
        If Numitem = 9 AndAlso Hero1a.Text = "Darkspawn" Then
            Feed.Text = Feed.Text & "Your Darkspawn enters a hot sauce eating contest, but forgot about its ulcers, effectively becoming poisoned."
            ' Poison set here is already in effect for the poison step later in this tick.
            poisoned.Visible = True
        End If
        ' This roll value deals 1 damage unless the enemy is a Monk or an Elf.
        If Numitem = 2 AndAlso Hero1a.Text = "Darkspawn" Then
            Feed.Text = Feed.Text & "Your Darkspawn giggles, sneaks up behind the enemy and casts inflict minor injuries."
            ' Unlike the spell resistances above, either trait alone blocks this attack
            ' completely.
            If Enclass.Text = "Monk" Or EnRace.Text = "Elf" Then
                Feed.Text = Feed.Text & "The enemy resisted the attack"
            Else
                Enlife.Text = Enlife.Text - 1

            End If
        End If
        ' Roll value 5 heals the hero Darkspawn by 1.
        If Numitem = 5 AndAlso Hero1a.Text = "Darkspawn" Then
            Feed.Text = Feed.Text & "Your Darkspawn volunteers at an animal shelter and eats all the kittens and puppies, restoring health."
            Life.Text = Life.Text + 1

        End If
        ' Roll value 4 costs the hero 2 Life, which can trigger the death step below.
        If Numitem = 4 AndAlso Hero1a.Text = "Darkspawn" Then
            Feed.Text = Feed.Text & "Your Darkspawn writes a love letter to Satan in its own blood, losing health."
            Life.Text = Life.Text - 2
        End If
        '14
        Randomize()
        ' The enemy Darkspawn outcomes share a fresh roll on values 3, 9, 8 and 2, so again at
        ' most one occurs per tick.
        Numitem = Int((10 * Rnd()) + 1)
        If Numitem = 3 AndAlso EnRace.Text = "Darkspawn" Then
            Feed.Text = Feed.Text & "The enemy Darkspawn enteres a hot sauce eating contest, but forgot about its ulcers, effectively becoming poisoned."
            ' The enemy becomes poisoned in time for this tick's poison step.
            enpoisoned.Visible = True
        End If
        If Numitem = 9 AndAlso EnRace.Text = "Darkspawn" Then
            Feed.Text = Feed.Text & "The enemy Darkspawn giggles, sneaks up behind you and casts inflict minor injuries."
            ' Either a Monk class or an Elf race on the hero blocks the attack fully.
            If Hero1b.Text = "Monk" Or Hero1a.Text = "Elf" Then
                Feed.Text = Feed.Text & "You resisted the attack"
            Else
                Life.Text = Life.Text - 1

            End If
        End If

        If Numitem = 8 AndAlso EnRace.Text = "Darkspawn" Then
            Feed.Text = Feed.Text & "The enemy Darkspawn volunteers at an animal shelter and eats all the kittens and puppies, restoring health."
            ' Roll value 8 heals the enemy Darkspawn by 1.
            Enlife.Text = Enlife.Text + 1

        End If
        If Numitem = 2 AndAlso EnRace.Text = "Darkspawn" Then
            Feed.Text = Feed.Text & "The enemy Darkspawn writes a love letter to Satan in its own blood, losing health."
            ' Roll value 2 costs the enemy 2 Life, which can trigger the enemy death step.
            Enlife.Text = Enlife.Text - 2
        End If
        '8
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' High Tide permanently adds 2 to the hero's power until a new hero is loaded.
        If Numitem = 9 AndAlso Hero1a.Text = "Merfolk" Then
            Feed.Text = Feed.Text & "Your merfolk casts High Tide, raising its attack power."
            power.Text = power.Text + 2
        End If
        '9
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' The enemy version adds 2 to Enpower.
        If Numitem = 6 AndAlso EnRace.Text = "Merfolk" Then
            Feed.Text = Feed.Text & "The enemy merlkfolk casts High Tide, raising its attack power"
            Enpower.Text = Enpower.Text + 2
        End If
        '10
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' Constriction deals a flat 3 with no resistance check.
        If Numitem = 10 AndAlso Hero1a.Text = "Naga" Then
            Enlife.Text = Enlife.Text - 3
            Feed.Text = Feed.Text & "Your Naga uses constriction to squeeze the enemy."
        End If
        '11
        Randomize()
        Numitem = Int((10 * Rnd()) + 1)
        ' The enemy's constriction deals a flat 3 to the hero.
        If Numitem = 8 AndAlso EnRace.Text = "Naga" Then
            Life.Text = Life.Text - 3
            Feed.Text = Feed.Text & "The enemy Naga uses constriction to squeeze you."
        End If
        ' Poison Mechanic
        If poisoned.Visible = True Then
            ' Poison deals 2 per tick for as long as the flag stays visible. It runs after every
            ' ability, so venom applied this tick hurts immediately.
            Feed.Text = Feed.Text & "The poison hurts your character."
            Life.Text = Life.Text - 2
        End If
        ' The same rule applies to the enemy flag.
        If enpoisoned.Visible = True Then
            Feed.Text = Feed.Text & "The poison hurts the enemy character."
            Enlife.Text = Enlife.Text - 2
        End If
        'death mechanic
        If Life.Text < 1 Then
            ' Life below 1 means the current hero is dead; comparing the text with the number 1
            ' converts it numerically.
            Feed.Text = Feed.Text & "Your character is dead."
            ' Poison is cleared so that whichever hero takes the slot next starts unpoisoned.
            poisoned.Visible = False
            ' Label3 and then Label5 are set to "Dead" as the first and second heroes fall, so
            ' Label5 reading "Dead" here means the last hero has just died.
            If Label5.Text = "Dead" Then
                ' A draw needs the enemy to be on its last character (Label11 "Dead") and that
                ' character to be below 1 Life in this same tick.
                If Label11.Text = "Dead" And Enlife.Text < 1 Then
                    Feed.Text = Feed.Text & "Both teams are dead. The game is a draw."
                    AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps2/ffxii_game_over.mid"
                    Restart.Visible = True
                    ' The jump skips the enemy death check and the next-round prompt and goes
                    ' straight to stopping the timer.
                    GoTo RoundOver
                Else
                    Feed.Text = Feed.Text & "Your team has lost."
                    Restart.Visible = True
                    AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps2/GGXX_-_Game_Over.mid"
                    GoTo RoundOver
                End If
            Else
                ' Label3 reading "Dead" means the second hero just fell, so the third hero's race
                ' and class are loaded from Label7 and Label8.
                If Label3.Text = "Dead" Then
                    AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps1/ff9ambus.mid"
                    ' Label5 is marked only now; until this point it still held the second hero's
                    ' race text.
                    Label5.Text = "Dead"
                    Hero1a.Text = Label7.Text
                    Hero1b.Text = Label8.Text
                    'Races
                    If Hero1a.Text = "Human" Then
                        ' Base stats come from race, for example Ogre 30 Life and 7 power. If
                        ' Hero1a matches none of the ten names, Life keeps its dead value and
                        ' power its old one.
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
                    'class
                    If Hero1b.Text = "Cleric" Then
                    End If
                    ' Class modifiers are applied on top of the race base: a Human Warrior gets
                    ' 20+1=21 Life and 5+2=7 power.
                    If Hero1b.Text = "Warrior" Then
                        power.Text = power.Text + 2
                        Life.Text = Life.Text + 1
                    End If
                    If Hero1b.Text = "Paladin" Then
                        Life.Text = Life.Text + 5
                    End If
                    If Hero1b.Text = "Assasin" Then
                    End If
                    ' An Ogre Wizard ends at 30-2=28 Life and 7-3=4 power.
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
                    ' A Lich trades 1 Life and gets no power change.
                    If Hero1b.Text = "Lich" Then
                        Life.Text = Life.Text - 1
                    End If
                    If Hero1b.Text = "Spellsword" Then
                        power.Text = power.Text + 1
                    End If

                Else
                    ' First hero death: mark Label3 and load the second hero from Label5 and
                    ' Label6. Label5 still holds race text here because it becomes "Dead" only at
                    ' the next death.
                    Label3.Text = "Dead"
                    Hero1a.Text = Label5.Text
                    Hero1b.Text = Label6.Text
                    AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps1/bat.mid"
                    'Races
                    If Hero1a.Text = "Human" Then
                        ' These race and class tables duplicate the ones above. Both copies must
                        ' stay identical for the second and third heroes to be built the same way.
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
                    'class
                    If Hero1b.Text = "Cleric" Then
                    End If
                    ' The Warrior, Paladin, Wizard, Monk, Druid, Lich and Spellsword modifiers
                    ' match the block above; Cleric, Assasin and Archer add nothing.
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

        End If
        ' Enemy death is checked only if the hero side did not end the game above; the GoTo jumps
        ' bypass this check.
        If Enlife.Text < 1 Then
            Feed.Text = Feed.Text & "The enemy character is dead."
            ' Enemy poison is cleared so the replacement enemy does not inherit it.
            enpoisoned.Visible = False
            ' Label11 reading "Dead" means the third enemy has just fallen, which wins the game.
            If Label11.Text = "Dead" Then
                'win round
                AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps1/ff7-AGreatSuccess.mid"
                Feed.Text = Feed.Text & "The enemy team is dead. You've won."
                Restart.Visible = True
                ' The jump skips the next-round prompt and goes straight to stopping the timer.
                GoTo RoundOver

            Else
                ' Label9 reading "Dead" means the second enemy fell; Label11 is marked and a third
                ' enemy is rolled.
                If Label9.Text = "Dead" Then
                    Label11.Text = "Dead"
                    AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps1/Final_Fantasy_II_-_Battle.mid"
                    'Races
                    Randomize()
                    Dim Numrace As Integer
                    ' Each value from 1 to 10 maps to exactly one race, so every roll sets EnRace,
                    ' Enlife and Enpower; for example, 5 gives an Ogre with 30 Life and 7 power.
                    Numrace = Int((10 * Rnd()) + 1)
                    If Numrace = 1 Then
                        EnRace.Text = "Human"
                        Enlife.Text = "20"
                        Enpower.Text = "5"
                    End If
                    If Numrace = 2 Then
                        EnRace.Text = "Vampire"
                        Enlife.Text = "15"
                        Enpower.Text = "4"
                    End If
                    If Numrace = 3 Then
                        EnRace.Text = "Dwarf"
                        Enlife.Text = "25"
                        Enpower.Text = "4"
                    End If
                    If Numrace = 4 Then
                        EnRace.Text = "Orc"
                        Enlife.Text = "17"
                        Enpower.Text = "6"
                    End If
                    If Numrace = 5 Then
                        EnRace.Text = "Ogre"
                        Enlife.Text = "30"
                        Enpower.Text = "7"
                    End If
                    If Numrace = 6 Then
                        EnRace.Text = "Elf"
                        Enlife.Text = "15"
                        Enpower.Text = "5"
                    End If
                    If Numrace = 7 Then
                        EnRace.Text = "Darkspawn"
                        Enlife.Text = "21"
                        Enpower.Text = "6"
                    End If
                    If Numrace = 8 Then
                        EnRace.Text = "Merfolk"
                        ' Numeric and quoted values end up the same, since assigning a number to
                        ' Text stores its text form.
                        Enlife.Text = 18
                        Enpower.Text = 4
                    End If
                    If Numrace = 9 Then
                        EnRace.Text = "Troll"
                        Enlife.Text = 10
                        Enpower.Text = 5
                    End If
                    If Numrace = 10 Then
                        EnRace.Text = "Naga"
                        Enlife.Text = 15
                        Enpower.Text = 5
                    End If
                    ' The class roll uses Rnd again without reseeding. Values 1 to 10 map one to
                    ' one onto classes that modify the race stats; a Troll (10 Life, 5 power)
                    ' rolled as a Wizard ends at 8 Life and 2 power.
                    Dim Numclass As Integer
                    'class
                    Numclass = Int((10 * Rnd()) + 1)
                    If Numclass = 1 Then
                        Enclass.Text = "Cleric"
                    End If
                    If Numclass = 2 Then
                        Enclass.Text = "Warrior"
                        Enpower.Text = Enpower.Text + 2
                        Enlife.Text = Enlife.Text + 1
                    End If
                    If Numclass = 3 Then
                        Enclass.Text = "Assasin"
                    End If
                    If Numclass = 4 Then
                        Enclass.Text = "Paladin"
                        Enlife.Text = Enlife.Text + 5

                    End If
                    If Numclass = 5 Then
                        Enclass.Text = "Archer"

                    End If
                    If Numclass = 6 Then
                        Enclass.Text = "Druid"
                        Enlife.Text = Enlife.Text + 1
                    End If
                    If Numclass = 7 Then
                        Enclass.Text = "Wizard"
                        ' The Wizard's -3 power can take a Vampire, Dwarf or Merfolk down to 1.
                        Enpower.Text = Enpower.Text - 3
                        Enlife.Text = Enlife.Text - 2
                    End If
                    If Numclass = 8 Then
                        Enclass.Text = "Spellsword"
                        Enpower.Text = Enpower.Text + 1
                    End If
                    If Numclass = 9 Then
                        Enclass.Text = "Monk"
                        Enpower.Text = Enpower.Text + 1
                    End If
                    If Numclass = 10 Then
                        Enclass.Text = "Lich"
                        Enlife.Text = Enlife.Text - 1
                    End If

                Else
                    ' First enemy death: mark Label9 and roll the second enemy with the same
                    ' tables as the branch above.
                    Label9.Text = "Dead"
                    AxWindowsMediaPlayer1.URL = "http://www.vgmusic.com/music/console/sony/ps2/Battle_in_the_Dungeon_2.mid"
                    'Races
                    Randomize()
                    Dim Numrace As Integer
                    ' A fresh race roll from 1 to 10, mapped as in the branch above.
                    Numrace = Int((10 * Rnd()) + 1)
                    If Numrace = 1 Then
                        EnRace.Text = "Human"
                        Enlife.Text = "20"
                        Enpower.Text = "5"
                    End If
                    If Numrace = 2 Then
                        EnRace.Text = "Vampire"
                        Enlife.Text = "15"
                        Enpower.Text = "4"
                    End If
                    If Numrace = 3 Then
                        EnRace.Text = "Dwarf"
                        Enlife.Text = "25"
                        Enpower.Text = "4"
                    End If
                    If Numrace = 4 Then
                        EnRace.Text = "Orc"
                        Enlife.Text = "17"
                        Enpower.Text = "6"
                    End If
                    If Numrace = 5 Then
                        EnRace.Text = "Ogre"
                        Enlife.Text = "30"
                        Enpower.Text = "7"
                    End If
                    If Numrace = 6 Then
                        EnRace.Text = "Elf"
                        Enlife.Text = "15"
                        Enpower.Text = "5"
                    End If
                    If Numrace = 7 Then
                        EnRace.Text = "Darkspawn"
                        Enlife.Text = "21"
                        Enpower.Text = "6"
                    End If
                    If Numrace = 8 Then
                        EnRace.Text = "Merfolk"
                        Enlife.Text = 18
                        Enpower.Text = 4
                    End If
                    If Numrace = 9 Then
                        EnRace.Text = "Troll"
                        Enlife.Text = 10
                        Enpower.Text = 5
                    End If
                    If Numrace = 10 Then
                        EnRace.Text = "Naga"
                        Enlife.Text = 15
                        Enpower.Text = 5
                    End If
                    ' A class roll with the same ten-way mapping and modifiers as the branch
                    ' above.
                    Dim Numclass As Integer
                    'class
                    Numclass = Int((10 * Rnd()) + 1)
                    If Numclass = 1 Then
                        Enclass.Text = "Cleric"
                    End If
                    If Numclass = 2 Then
                        Enclass.Text = "Warrior"
                        Enpower.Text = Enpower.Text + 2
                        Enlife.Text = Enlife.Text + 1
                    End If
                    If Numclass = 3 Then
                        Enclass.Text = "Assasin"
                    End If
                    If Numclass = 4 Then
                        Enclass.Text = "Paladin"
                        Enlife.Text = Enlife.Text + 5

                    End If
                    If Numclass = 5 Then
                        Enclass.Text = "Archer"

                    End If
                    If Numclass = 6 Then
                        Enclass.Text = "Druid"
                        Enlife.Text = Enlife.Text + 1
                    End If
                    If Numclass = 7 Then
                        Enclass.Text = "Wizard"
                        Enpower.Text = Enpower.Text - 3
                        Enlife.Text = Enlife.Text - 2
                    End If
                    If Numclass = 8 Then
                        Enclass.Text = "Spellsword"
                        Enpower.Text = Enpower.Text + 1
                    End If
                    If Numclass = 9 Then
                        Enclass.Text = "Monk"
                        Enpower.Text = Enpower.Text + 1
                    End If
                    If Numclass = 10 Then
                        Enclass.Text = "Lich"
                        Enlife.Text = Enlife.Text - 1
                    End If


                End If
            End If

        End If
        ' This line is reached only when neither team has been wiped out this tick.
        Feed.Text = Feed.Text & "You may begin the next round when ready."
        'continue
        at1.Visible = True
        ' The at1 to at3 controls are shown again only on this path; the GoTo exits leave them as
        ' they were.
        at2.Visible = True
        at3.Visible = True
' Every path ends here, including the game-over jumps.
RoundOver:
        ' Disabling Timer3 makes each enabling resolve one round only; the next resolution needs
        ' Timer3 to be enabled again elsewhere.
        Timer3.Enabled = False

    End Sub

End Class
