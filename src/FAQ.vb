' Shows a fixed set of game questions in a combo box and puts the matching answer text into a
' label. On load, the form first runs the inherited color and ID calls, then selects the first
' combo item. Selecting that item triggers the selection handler, so the label reflects that item.
' The handler compares the selected item's text with literal question strings in a chain of
' branches. The first equal string wins, and an item that matches none of them leaves the label's
' text as it was.
Option Explicit On

Public Class FAQ
    Inherits Pokemon2._0.BaseForm

    ''' <summary>
    ''' The base constructor runs first, so the inherited form is set up before InitializeComponent
    ''' builds and adds the designer-created controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs when the form loads. The four inherited calls come before the combo selection, so
    ''' whatever they apply is already in place when the first answer text is shown.
    ''' </summary>
    Private Sub FAQ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckColor()
        CheckControlsColor()
        SetColor()
        SetID()
        ' Setting the index raises SelectedIndexChanged only when the index actually changes, for
        ' example from -1 (no selection) to 0. The label is therefore filled through the handler
        ' rather than here. If the combo has no items, this assignment throws.
        cboFAQ.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Each branch compares SelectedItem, which is an Object, with a String using =. This is a
    ''' late-bound string comparison, so each literal must match the text of its combo item exactly,
    ''' character for character, or that question's branch is never taken. Adding a question means
    ''' adding both an item to the combo and a branch here.
    ''' </summary>
    Private Sub cboFAQ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFAQ.SelectedIndexChanged
        ' The prompt item sets the label to an empty string, so no earlier answer stays visible
        ' after the user goes back to it.
        If cboFAQ.SelectedItem = "Choose A Question" Then
            lblFAQ.Text = ""
        ElseIf cboFAQ.SelectedItem = "What is IV?" Then
            lblFAQ.Text = "IV refers to the quality of your Pokemon's 6 main stats which are HP, Attack, Defense, Speed, Special Attack, and Special Defense.  The highest number IV can be is 31.  The closer to 31, the better the stats of your Pokemon will be.  These stats are completely random.  Breeding helps to speed up the process by allowing you to hatch eggs.  The children's stats are completely random and have nothing to do with the parent's stats."
        ElseIf cboFAQ.SelectedItem = "What is HP (insert type here)?" Then
            lblFAQ.Text = "In this sense, HP stands for Hidden Power.  This is a TM you can get in the game.  The highest power it can be is 70.  It's type is directly related to the IVs of your Pokemon.  Depending on your IVs, the attack could end up being Fire, Water, Ground, etc.  It can be anything but Normal.  HP can be helpful if you want to do an attack with a type you normally can't do.  However, in legit/GBA games, HP is often too hard to make use of, so I wouldn't recommend it.  You can find out what type that HP is by attacking a Kleckon.  If it doesn't work, then it is Ghost type."
        ElseIf cboFAQ.SelectedItem = "What is STAB?" Then
            lblFAQ.Text = "STAB stands for Same Type Attack Bonus.  Let's take Starmie for example.  Its two types are Psychic and Water.  If you use Thunderbolt, which is an electric move, it will do normal damage.  However, if you use surf, then the attack power is really 95 * 1.5 = 142.5.  If you use the same move type that your Pokemon is, the damage is multiplied by 1.5x.  So using Psychic with Starmie would also result in 90 * 1.5 = 135 attack power."
        ElseIf cboFAQ.SelectedItem = "What is EV?" Then
            lblFAQ.Text = "EV stands for Effort Value.  Essentially, EVs allow you to customize any Pokemon's stats.  By the time you reach level 100, you're pokemon will have up to 127 extra stat points to distribute.  Every pokemon you defeat will give a certain amount of EV points to each pokemon that participated in the battle.  These are hidden and behind the scenes, but you can find the values in the EV Worth section.  Things like Calcium, Protein, etc, will add 10 EVs to the specified category, with a max of 100 EVs gained this way. (If you are at 99, it will go up to 109, however).  Each stat has a maximum of 255 points you can assign to it.  However, your stats will increase by EV Points/4, rounded down.  That is why the best use is to do 252-252-6 or something along those lines.  If you put 255 in attack and 255 in HP, you're attack will be 63 higher and you will have 63 more HP than if you didn't have EVs.  Once you hit the max of 510, you will no longer gain EVs."
        ElseIf cboFAQ.SelectedItem = "Do rare candies do damage?" Then
            lblFAQ.Text = "In R/S, rare candies do not hurt your pokemon whatsoever.  If you have all 510 EV Points used on on your pokemon, rare candies can only do good.  If you don't have 510 by the time you get to level 100, there may be some consequences.  You will no longer gain EVs from battle.  However, you could still max out EVs by giving it Calcium, Protein, etc... But you can only upgrade stats that have less than 100 EVs assigned to them.  Also, you'd have to put the pokemon back into the box and take it out again to recalculate the stats with the new EVs."
        ElseIf cboFAQ.SelectedItem = "What is so good about shiny pokemon?" Then
            lblFAQ.Text = "The only difference between normal pokemon and shiny pokemon is the way they look.  Shiny pokemon are colored differently.  Other than that, they are absolutely the same.  Their base stats are the same and their IVs are just as random."
        ElseIf cboFAQ.SelectedItem = "What are base stats?" Then
            lblFAQ.Text = "Base stats are numbers that determine a pokemon's general ability.  Based on these numbers, the pokemon's stats will grow in a certain way and have a max value.  The higher the base stat, the better the end result for that stat.  If you are looking for a particular stat to have, anything over 100 will serve you well, most likely."
        ElseIf cboFAQ.SelectedItem = "What are phyisical/special attacks?" Then
            lblFAQ.Text = "Physical attacks are based on the Attack stat, while special attacks are based on the Special Attack stat.  Physical attacks include Normal, Bug, Fighting, Flying, Ghost, Ground, Poison, Rock, and Steel.  Special Attacks include Dark, Dragon, Electric, Fire, Grass, Ice, Psychic, and Water."
        ElseIf cboFAQ.SelectedItem = "When should I evolve my pokemon?" Then
            lblFAQ.Text = "You should always evolve your pokemon as soon you can unless you want some specific move(s) that you can't get unless you wait, or if you want to get moves earlier.  You should only worry about evolution if some moves are of concern.  It has no bearing on stats or the end result of your pokemon's power."
        End If
    End Sub
End Class
