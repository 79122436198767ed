' A character-setup form where the player picks a race and a class from two lists. Each pick shows
' a matching description and copies the chosen name into a label (Hero1a for race, Hero1b for
' class). While EnRace is visible, both handlers also copy those two labels into EnRace and
' Enclass, so the enemy labels follow the latest choices. On load, the embedded media player is
' set to loop.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loop mode is turned on once, before any user input, so whatever the player plays keeps
    ''' repeating for the life of the form.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AxWindowsMediaPlayer1.settings.setMode("loop", True)
    End Sub

    Private Sub Race1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each If tests SelectedItem against one race name on its own. A pick sets at most one
    ''' description and one Hero1a value; for example, choosing "Orc" writes the Orc sentence to
    ''' RaceDes1 and "Orc" to Hero1a. If the item matches none of the names, RaceDes1 and Hero1a
    ''' keep their previous text.
    ''' </summary>
    Private Sub Race1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Race1.SelectedIndexChanged
        If Race1.SelectedItem = "Dwarf" Then
            RaceDes1.Text = "Hardy and tough, dwarves have a higher toughness than other races but a lower attack."
            Hero1a.Text = "Dwarf"
        End If
        If Race1.SelectedItem = "Human" Then
            RaceDes1.Text = "Humans are well rounded adventurers with average stats."
            Hero1a.Text = "Human"
        End If
        If Race1.SelectedItem = "Merfolk" Then
            RaceDes1.Text = "Weaker than average, Merfolk possess mystical powers of the sea."
            Hero1a.Text = "Merfolk"
        End If
        If Race1.SelectedItem = "Vampire" Then
            RaceDes1.Text = "Vampires steal life with every successful attack, though they are a bit on the weak side."
            Hero1a.Text = "Vampire"
        End If
        If Race1.SelectedItem = "Orc" Then
            RaceDes1.Text = "Vicious and violent, Orcs sacrifice defensive ability for raw offensive power."
            Hero1a.Text = "Orc"
        End If
        If Race1.SelectedItem = "Ogre" Then
            RaceDes1.Text = "Extremely powerful and resiliant, however Ogres can sometimes be a bit clumsy."
            Hero1a.Text = "Ogre"
        End If
        If Race1.SelectedItem = "Elf" Then
            RaceDes1.Text = "Elves are small than humans but boast some impressive resistance to magic attacks and abilities."
            Hero1a.Text = "Elf"
        End If
        If Race1.SelectedItem = "Darkspawn" Then
            RaceDes1.Text = "Demonic warriors who fight with great power, but also unpredictable and hilarious."
            Hero1a.Text = "Darkspawn"
        End If
        If Race1.SelectedItem = "Naga" Then
            RaceDes1.Text = "Half human, half snake warriors with limited health but deadly special abilities."
            Hero1a.Text = "Naga"
        End If
        If Race1.SelectedItem = "Troll" Then
            RaceDes1.Text = "Intially weak, Trolls automatically regenerate life and grow stronger as the battle wears on."
            Hero1a.Text = "Troll"
        End If
        ' This copies Hero1b as well as Hero1a, so Enclass gets whatever class label is current.
        ' If no class has been picked yet, that is Hero1b's existing text.
        If EnRace.Visible = True Then
            EnRace.Text = Hero1a.Text
            Enclass.Text = Hero1b.Text
        End If
    End Sub

    ''' <summary>
    ''' This works like the race handler but for classes. The match is on the exact item text, so
    ''' the spelling "Assasin" here must match the list entry for that branch to run. An unmatched
    ''' item leaves Classdes1 and Hero1b unchanged.
    ''' </summary>
    Private Sub Class1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Class1.SelectedIndexChanged
        If Class1.SelectedItem = "Cleric" Then
            Classdes1.Text = "Holy warriors who can heal themselves."
            Hero1b.Text = "Cleric"
        End If
        If Class1.SelectedItem = "Warrior" Then
            Classdes1.Text = "Fighers who specialize in combat power."
            Hero1b.Text = "Warrior"
        End If
        If Class1.SelectedItem = "Assasin" Then
            Classdes1.Text = "Deadly killers who can poison foes."
            Hero1b.Text = "Assasin"
        End If
        If Class1.SelectedItem = "Paladin" Then
            Classdes1.Text = "Fighers with armor and defensive magic."
            Hero1b.Text = "Paladin"
        End If
        If Class1.SelectedItem = "Wizard" Then
            Classdes1.Text = "Physically weak, these spellcasters possess powerful magic, but it can be unpredictable."
            Hero1b.Text = "Wizard"
        End If
        If Class1.SelectedItem = "Lich" Then
            Classdes1.Text = "Dark mages who can use instantly kill their enemies by destroying their souls."
            Hero1b.Text = "Lich"
        End If
        If Class1.SelectedItem = "Archer" Then
            Classdes1.Text = "Sharpshooters who never miss a shot."
            Hero1b.Text = "Archer"
        End If
        If Class1.SelectedItem = "Druid" Then
            Classdes1.Text = "Nature warriors who can use their connection with the earth to gradually heal."
            Hero1b.Text = "Druid"
        End If
        If Class1.SelectedItem = "Spellsword" Then
            Classdes1.Text = "Magic users who can fight and unleash a barrage of low level magic."
            Hero1b.Text = "Spellsword"
        End If
        If Class1.SelectedItem = "Monk" Then
            Classdes1.Text = "Spiritual fighers who shield themselves from the effects of magic."
            Hero1b.Text = "Monk"
        End If
        ' This repeats the mirroring step from the race handler, so EnRace and Enclass are
        ' refreshed no matter which list changed last.
        If EnRace.Visible = True Then
            EnRace.Text = Hero1a.Text
            Enclass.Text = Hero1b.Text
        End If
    End Sub

End Class
