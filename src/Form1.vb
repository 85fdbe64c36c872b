''' <summary>
''' Main editor window. The tree picks a section, the list picks an item, and the text box edits one
''' registry value under HKCU\Software\RalriLia\Pop Game Vals\Save. Each edit is stored as soon as
''' it passes the number check.
''' </summary>
Public Class Form1
    'Selected Object under Treeview
    Dim Obje As Object = Nothing
    ''' <summary>
    ''' root holds the group string ("Trees", "Spells", "Units", "Buildings", "Transpotation",
    ''' "Durations" or "Mana"), and Obje holds the section string of the selected tree node.
    ''' TreeView1_AfterSelect sets or clears both together, so they are either both Nothing or both
    ''' strings. The registry value name for an item is root &amp; Obje &amp; item text. Every
    ''' string must therefore stay identical, spelling included, to the names
    ''' SaveToolStripMenuItem1_Click reads. For example, "Spells" &amp; "Mana Requirments" &amp;
    ''' "Blast" gives "SpellsMana RequirmentsBlast".
    ''' </summary>
    Dim root As Object = Nothing

    'Constant File Path
    Dim path As Object = Nothing

    ''' <summary>
    ''' Runs each time a tree node is selected and maps the node's lower-cased Name to a section.
    ''' Leaf nodes set Obje and root and fill the list with item names; group nodes only change the
    ''' picture. Clearing the list raises ListBox1_SelectedIndexChanged with no selected item, and
    ''' that handler exits early. MaskedTextBox1 therefore keeps its old text until a new item is
    ''' picked, and Lazy_Tick disables it because SelectedIndex is now -1.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        'Sets to Cureent Root Item
        Dim SelectedRoot As String = TreeView1.SelectedNode.Name.ToLower
        'Sets to cureent changes
        Dim RList As ListBox = ListBox1

        'Resets Picture box to unknown so if a listbox is not selected and this runs, you wont get a old picture, but a known unknown.
        PictureBox1.Image = My.Resources.unknow

        'Clears the List
        ListBox1.Items.Clear()

        ' The branches compare against the node Name, not its shown text. A node whose Name
        ' matches no branch adds no items, so the empty-list check at the end clears root and
        ' Obje. Each item text added here becomes the last part of a registry value name, so
        ' changing one detaches it from values already stored under the old text.
        If SelectedRoot = "grow_rates" Then
            'Obje Off
            Obje = "Grow_Rates"
            'Root Set
            root = "Trees"

            'Change Pic box
            PictureBox1.Image = My.Resources.wood

            'List Boxes
            RList.Items.Add("Tree 1")
            ' All six tree items appear under both Grow_Rates and Wood_Ammounts. The Obje part
            ' keeps their stored values apart, e.g. "TreesGrow_RatesTree 2" and
            ' "TreesWood_AmmountsTree 2".
            RList.Items.Add("Tree 2")
            RList.Items.Add("Tree 3")
            RList.Items.Add("Tree 4")
            RList.Items.Add("Tree 5")
            RList.Items.Add("Tree 6")

            'Checks to see if you selected a root Item
        ElseIf SelectedRoot = "wood_ammounts" Then
            'Obje Off
            Obje = "Wood_Ammounts"
            'Root Set
            root = "Trees"

            'Change Pic box
            PictureBox1.Image = My.Resources.wood

            'List Boxes
            RList.Items.Add("Tree 1")
            RList.Items.Add("Tree 2")
            RList.Items.Add("Tree 3")
            RList.Items.Add("Tree 4")
            RList.Items.Add("Tree 5")
            RList.Items.Add("Tree 6")


        ElseIf SelectedRoot = "ranges" Then
            'Obje Off
            Obje = "Ranges"
            'Root Set
            root = "Spells"

            'Change Pic box
            PictureBox1.Image = My.Resources.spells

            'List Boxes
            RList.Items.Add("Blast")
            ' Ranges lists 19 spells, with no Armageddon, and the save writes 19 matching
            ' P3CONST_SP_W_RANGE_ lines. Mana Requirments lists 17, while Charge Time and
            ' Available Slots list 20 each, so a spell's presence differs from section to section.
            RList.Items.Add("Lightning")
            RList.Items.Add("Tornado")
            RList.Items.Add("Swarm")
            RList.Items.Add("Invisibillity")
            RList.Items.Add("Firestorm")
            RList.Items.Add("Hypnosis")
            RList.Items.Add("Ghost Army")
            RList.Items.Add("Erosion")
            RList.Items.Add("Swamp")
            RList.Items.Add("Landbridge")
            RList.Items.Add("Angle Of Death")
            RList.Items.Add("Earthquake")
            RList.Items.Add("Flatten")
            RList.Items.Add("Volcano")
            RList.Items.Add("Convert")
            RList.Items.Add("Magic Sheild")
            RList.Items.Add("Teleport")
            RList.Items.Add("Bloodlust")

        ElseIf SelectedRoot = "mana_requirements" Then
            'Obje Off
            Obje = "Mana Requirments"
            'Root Set
            root = "Spells"

            'Change Pic box
            PictureBox1.Image = My.Resources.spells

            'List Boxes
            RList.Items.Add("Blast")
            ' This list stops at Magic Sheild: 17 items, matching the 17 P3CONST_SPELL_ lines the
            ' save writes for Mana Requirements.
            RList.Items.Add("Lightning")
            RList.Items.Add("Tornado")
            RList.Items.Add("Swarm")
            RList.Items.Add("Invisibillity")
            RList.Items.Add("Firestorm")
            RList.Items.Add("Hypnosis")
            RList.Items.Add("Ghost Army")
            RList.Items.Add("Erosion")
            RList.Items.Add("Swamp")
            RList.Items.Add("Landbridge")
            RList.Items.Add("Angle Of Death")
            RList.Items.Add("Earthquake")
            RList.Items.Add("Flatten")
            RList.Items.Add("Volcano")
            RList.Items.Add("Convert")
            RList.Items.Add("Magic Sheild")

        ElseIf SelectedRoot = "charge_time" Then
            'Obje Off
            Obje = "Charge Time"
            'Root Set
            root = "Spells"

            'Change Pic box
            PictureBox1.Image = My.Resources.spells

            'List Boxes
            RList.Items.Add("Blast")
            RList.Items.Add("Lightning")
            RList.Items.Add("Tornado")
            RList.Items.Add("Swarm")
            RList.Items.Add("Invisibillity")
            RList.Items.Add("Firestorm")
            RList.Items.Add("Hypnosis")
            RList.Items.Add("Ghost Army")
            RList.Items.Add("Erosion")
            RList.Items.Add("Swamp")
            RList.Items.Add("Landbridge")
            RList.Items.Add("Angle Of Death")
            RList.Items.Add("Earthquake")
            RList.Items.Add("Flatten")
            RList.Items.Add("Volcano")
            RList.Items.Add("Convert")
            RList.Items.Add("Magic Sheild")
            RList.Items.Add("Teleport")
            ' Armageddon appears only under Charge Time and Available Slots; both sections have a
            ' save line for it.
            RList.Items.Add("Armageddon")
            RList.Items.Add("Bloodlust")


        ElseIf SelectedRoot = "available_slots" Then
            'Obje Off
            Obje = "Available Slots"
            'Root Set
            root = "Spells"

            'Change Pic box
            PictureBox1.Image = My.Resources.spells

            'List Boxes
            RList.Items.Add("Blast")
            RList.Items.Add("Lightning")
            RList.Items.Add("Tornado")
            RList.Items.Add("Swarm")
            RList.Items.Add("Invisibillity")
            RList.Items.Add("Firestorm")
            RList.Items.Add("Hypnosis")
            RList.Items.Add("Ghost Army")
            RList.Items.Add("Erosion")
            RList.Items.Add("Swamp")
            RList.Items.Add("Landbridge")
            RList.Items.Add("Angle Of Death")
            RList.Items.Add("Earthquake")
            RList.Items.Add("Flatten")
            RList.Items.Add("Volcano")
            RList.Items.Add("Convert")
            RList.Items.Add("Magic Sheild")
            RList.Items.Add("Teleport")
            RList.Items.Add("Armageddon")
            RList.Items.Add("Bloodlust")

        ElseIf SelectedRoot = "walking_speeds" Then
            'Obje Off
            Obje = "Walking Speeds"
            'Root Set
            root = "Units"

            'Change Pic box
            PictureBox1.Image = My.Resources.WildEat

            'List Boxes
            RList.Items.Add("Brave")
            ' The item texts "Preist" and "FireWarrior" are part of value names such as
            ' "UnitsWalking SpeedsPreist", which the save reads back with the same spelling.
            RList.Items.Add("Warrior")
            RList.Items.Add("Preist")
            RList.Items.Add("Spy")
            RList.Items.Add("FireWarrior")
            RList.Items.Add("Shaman")

        ElseIf SelectedRoot = "max_health" Then
            'Obje Off
            Obje = "Max Health"
            'Root Set
            root = "Units"

            'Change Pic box
            PictureBox1.Image = My.Resources.WildEat

            'List Boxes
            RList.Items.Add("Brave")
            RList.Items.Add("Warrior")
            RList.Items.Add("Preist")
            RList.Items.Add("Spy")
            RList.Items.Add("FireWarrior")
            RList.Items.Add("Shaman")


        ElseIf SelectedRoot = "tower_ranges" Then
            'Obje Off
            Obje = "Tower Ranges"
            'Root Set
            root = "Units"

            'Change Pic box
            PictureBox1.Image = My.Resources.WildEat

            'List Boxes
            RList.Items.Add("Brave")
            RList.Items.Add("Warrior")
            RList.Items.Add("Preist")
            RList.Items.Add("Spy")
            RList.Items.Add("FireWarrior")
            RList.Items.Add("Shaman")

        ElseIf SelectedRoot = "mana_value" Then
            'Obje Off
            Obje = "Mana Value"
            'Root Set
            root = "Units"

            'Change Pic box
            PictureBox1.Image = My.Resources.WildEat

            'List Boxes
            RList.Items.Add("Brave")
            RList.Items.Add("Warrior")
            RList.Items.Add("Preist")
            RList.Items.Add("Spy")
            RList.Items.Add("FireWarrior")
            RList.Items.Add("Shaman")

        ElseIf SelectedRoot = "attack_power" Then
            'Obje Off
            Obje = "Attack Power"
            'Root Set
            root = "Units"

            'Change Pic box
            PictureBox1.Image = My.Resources.WildEat

            'List Boxes
            RList.Items.Add("Brave")
            RList.Items.Add("Warrior")
            RList.Items.Add("Preist")
            RList.Items.Add("Spy")
            RList.Items.Add("FireWarrior")
            RList.Items.Add("Shaman")
            ' These two items exist only under Attack Power. ListBox1_SelectedIndexChanged matches
            ' them with Contains: "firewariror" picks the picture, and "blast rate" or "blast
            ' damage" picks the default.
            RList.Items.Add("FireWariror Blast Damage")
            RList.Items.Add("FireWariror Blast Rate")


        ElseIf SelectedRoot = "wood_requirment" Then
            'Obje Off
            Obje = "Wood Requirment"
            'Root Set
            root = "Buildings"

            'Change Pic box
            PictureBox1.Image = My.Resources.hutdefault

            'List Boxes
            RList.Items.Add("Hut 1")
            ' Wood Requirment has eleven items. The "??" item forms the value name "BuildingsWood
            ' Requirment??", which the save writes as P3CONST_WOOD_RECONV.
            RList.Items.Add("Hut 2")
            RList.Items.Add("Hut 3")
            RList.Items.Add("Spy Training")
            RList.Items.Add("Warrior Training")
            RList.Items.Add("Firewarrior Training")
            RList.Items.Add("??")
            RList.Items.Add("Tower")
            RList.Items.Add("Preacher Training")
            RList.Items.Add("Boat Hut")
            RList.Items.Add("Balloon Hut")

        ElseIf SelectedRoot = "training_mana_cost" Then
            'Obje Off
            Obje = "Training Mana Cost"
            'Root Set
            root = "Buildings"

            'Change Pic box
            PictureBox1.Image = My.Resources.hutdefault

            'List Boxes
            RList.Items.Add("Warrior Training")
            ' These texts also appear under Wood Requirment, but the Obje part separates the
            ' values, e.g. "BuildingsTraining Mana CostSpy Training" versus "BuildingsWood
            ' RequirmentSpy Training".
            RList.Items.Add("Spy Training")
            RList.Items.Add("Preacher Training")
            RList.Items.Add("FireWarrior Training")

        ElseIf SelectedRoot = "wood_required" Then
            'Obje Off
            Obje = "Wood Required"
            'Root Set
            root = "Transpotation"

            'Change Pic box
            PictureBox1.Image = My.Resources.wood

            'List Boxes
            RList.Items.Add("Boat")
            ' "Boat" and "Balloon" appear under both Wood Required and Life Time and are kept
            ' apart in the same way by the Obje part of the name.
            RList.Items.Add("Balloon")

        ElseIf SelectedRoot = "life_time" Then
            'Obje Off
            Obje = "Life Time"
            'Root Set
            root = "Transpotation"

            'Change Pic box
            PictureBox1.Image = My.Resources.red_cross_icon

            'List Boxes
            RList.Items.Add("Boat")
            RList.Items.Add("Balloon")

        ElseIf SelectedRoot = "spell_unit_effect" Then
            'Obje Off
            Obje = "Spell Unit Effect"
            'Root Set
            root = "Durations"

            'Change Pic box
            PictureBox1.Image = My.Resources.spells

            'List Boxes
            RList.Items.Add("Spy Disguise Delay")
            ' The default lookup matches these names with Contains on the lower-cased text, so the
            ' exact casing here does not affect which default is shown.
            RList.Items.Add("Invisibilliy Units Effected")
            RList.Items.Add("Hypnosis Units Effected")
            RList.Items.Add("Lightning Units Effected")
            RList.Items.Add("Magic Sheild Units Effected")
            RList.Items.Add("AOD Kill Count")
            RList.Items.Add("AOD Blast Damage")


        ElseIf SelectedRoot = "aod_lifetime" Then
            'Obje Off
            Obje = "AoD Lifetime"
            'Root Set
            root = "Durations"

            'Change Pic box
            PictureBox1.Image = My.Resources.spells

            'List Boxes
            RList.Items.Add("AoD Duration")

        ElseIf SelectedRoot = "firestorm_duration" Then
            'Obje Off
            Obje = "Firestorm Duration"
            'Root Set
            root = "Durations"

            'Change Pic box
            PictureBox1.Image = My.Resources.spells

            'List Boxes
            RList.Items.Add("Firestorm Duration")

        ElseIf SelectedRoot = "general" Then
            'Obje Off
            Obje = "General"
            'Root Set
            root = "Mana"

            'Change Pic box
            PictureBox1.Image = My.Resources.spells

            'List Boxes
            RList.Items.Add("Starting Mana")
            RList.Items.Add("Max Mana")

        ElseIf SelectedRoot = "huts" Then
            'Obje Off
            Obje = "Huts"
            'Root Set
            root = "Mana"

            'Change Pic box
            PictureBox1.Image = My.Resources.hutdefault

            'List Boxes
            RList.Items.Add("Small Hut")
            RList.Items.Add("Medium Hut")
            RList.Items.Add("Large Hut")


        ElseIf SelectedRoot.Contains("node_tree") Then
            ' Group nodes are tested with Contains, and only after every exact leaf name has
            ' failed. They add no items, so the empty-list check below clears root and Obje, and
            ' the next timer tick shows the placeholder text.
            PictureBox1.Image = My.Resources.wood
        ElseIf SelectedRoot.Contains("node_spells") Then
            PictureBox1.Image = My.Resources.spells
        ElseIf SelectedRoot.Contains("node_units") Then
            PictureBox1.Image = My.Resources.WildEat
        ElseIf SelectedRoot.Contains("node_buildings") Then
            PictureBox1.Image = My.Resources.hutdefault
        ElseIf SelectedRoot.Contains("node_mana") Then
            PictureBox1.Image = My.Resources.spells
        ElseIf SelectedRoot.Contains("node_durations") Then
            ' Durations and transportation groups have their own pictures here, although their
            ' leaf sections reuse the spell, wood or cross pictures.
            PictureBox1.Image = My.Resources.Clock_icon
        ElseIf SelectedRoot.Contains("node_transportation") Then
            PictureBox1.Image = My.Resources.ballon_icon
        End If

        'If No Items in RList
        If ListBox1.Items.Count = 0 Then
            'Root 
            Obje = Nothing
            ' Clearing both fields together keeps them paired. Lazy_Tick tests only root before
            ' replacing both with the placeholder.
            root = Nothing
        End If

        ' Setting Sorted after the items are added sorts them alphabetically, so the shown order
        ' is not the Add order. Later code looks items up only by text, never by position.
        RList.Sorted = True
    End Sub

    ''' <summary>
    ''' Called on each tick of the Lazy timer. It polls the current state to refresh the labels and
    ''' to enable or disable editing, so the edit controls follow the selection without each handler
    ''' updating them.
    ''' </summary>
    Private Sub Lazy_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lazy.Tick

        ' root = Nothing is a late-bound comparison. Nothing equals Nothing, while a string such
        ' as "Trees" is compared with "" and gives False. When the test is true, both fields take
        ' the placeholder text and keep it until a leaf section is selected.
        If root = Nothing Then
            root = "Nothing Selected..."
            Obje = "Nothing Selected..."
            Label2.Text = "Object: Nothing Selected..."
        End If

        'Sets Label Values
        Label4.Text = "Root: " & root
        ' Obje holds a string here, because the block above fills it whenever root was Nothing.
        ' Replace affects only the label: "Grow_Rates" shows as "Grow Rates", while the stored
        ' value name keeps the underscore.
        Label1.Text = "Section: " + Obje.ToString.Replace("_", " ")

        'Enable Text Field and Default button once an item is chosen
        If Obje = "Nothing Selected..." Or ListBox1.SelectedIndex = -1 Then
            MaskedTextBox1.Enabled = False
            Button2.Enabled = False
        Else
            MaskedTextBox1.Enabled = True
            Button2.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Runs on every change of list selection, including the -1 change caused by Items.Clear in
    ''' TreeView1_AfterSelect. It picks a picture from the item text, looks up a default for the
    ''' current root and Obje, and then loads the stored value into MaskedTextBox1.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        'For Default Values
        Dim fn As String

        'Reset
        PictureBox1.Image = My.Resources.unknow
        ' Kept for an item with no default below. Button2 copies this text as it is, and "No Val"
        ' then fails the number check.
        Label3.Text = "Default Value: No Val"

        Try
            ' SelectedItem is Nothing right after the list is cleared, so ToString throws. The
            ' handler then leaves with the picture and default label already reset.
            fn = ListBox1.SelectedItem.ToString.ToLower()
        Catch ex As Exception
            Exit Sub
        End Try

        ' The picture depends only on the item text, not on the section, so "Blast" shows the same
        ' image under every spell section. Exact matches come before the Contains tests further
        ' down, which only catch what is left.
        If fn = "blast" Then
            PictureBox1.Image = My.Resources.blast
        ElseIf fn = "angle of death" Then
            PictureBox1.Image = My.Resources.aod
        ElseIf fn = "volcano" Then
            PictureBox1.Image = My.Resources.volcano
        ElseIf fn = "convert" Then
            PictureBox1.Image = My.Resources.convert
        ElseIf fn = "hypnosis" Then
            PictureBox1.Image = My.Resources.hypnosis
        ElseIf fn = "erosion" Then
            PictureBox1.Image = My.Resources.sink
        ElseIf fn = "earthquake" Then
            PictureBox1.Image = My.Resources.earthquake
        ElseIf fn = "flatten" Then
            PictureBox1.Image = My.Resources.flatten
        ElseIf fn = "lightning" Then
            PictureBox1.Image = My.Resources.lightning
        ElseIf fn = "tornado" Then
            PictureBox1.Image = My.Resources.tornado
        ElseIf fn = "firestorm" Then
            PictureBox1.Image = My.Resources.firestorm
        ElseIf fn = "swamp" Then
            PictureBox1.Image = My.Resources.swamp
        ElseIf fn = "landbridge" Then
            PictureBox1.Image = My.Resources.landbridge
        ElseIf fn = "swarm" Then
            PictureBox1.Image = My.Resources.swarm
        ElseIf fn = "invisibillity" Then
            PictureBox1.Image = My.Resources.invisible
        ElseIf fn = "magic sheild" Then
            PictureBox1.Image = My.Resources.magic_sheild
        ElseIf fn = "bloodlust" Then
            ' Bloodlust, Teleport, Ghost Army and Armageddon keep the unknown picture set at the
            ' top.
            PictureBox1.Image = My.Resources.unknow
        ElseIf fn = "teleport" Then
            PictureBox1.Image = My.Resources.unknow
        ElseIf fn = "ghost army" Then
            PictureBox1.Image = My.Resources.unknow
        ElseIf fn = "armageddon" Then
            PictureBox1.Image = My.Resources.unknow
        ElseIf fn.Contains("tree") Then
            PictureBox1.Image = My.Resources.wood
        ElseIf fn = "brave" Then
            PictureBox1.Image = My.Resources.BluePickBum
        ElseIf fn = "warrior" Then
            PictureBox1.Image = My.Resources.BlueWarriorPunch
        ElseIf fn = "spy" Then
            PictureBox1.Image = My.Resources.SpyFlinch1
        ElseIf fn = "preist" Then
            PictureBox1.Image = My.Resources.BlueArmUp
        ElseIf fn = "firewarrior" Then
            PictureBox1.Image = My.Resources.BlueFireJumpingFront
        ElseIf fn = "shaman" Then
            PictureBox1.Image = My.Resources.BlueShaStand
        ElseIf fn = "hut 1" Then
            ' The numbered huts and the three mana huts share one hut image.
            PictureBox1.Image = My.Resources.Hut
        ElseIf fn = "hut 2" Then
            PictureBox1.Image = My.Resources.Hut
        ElseIf fn = "small hut" Then
            PictureBox1.Image = My.Resources.Hut
        ElseIf fn = "medium hut" Then
            PictureBox1.Image = My.Resources.Hut
        ElseIf fn = "large hut" Then
            PictureBox1.Image = My.Resources.Hut
        ElseIf fn = "hut 3" Then
            PictureBox1.Image = My.Resources.Hut
        ElseIf fn = "tower" Then
            PictureBox1.Image = My.Resources.tower
        ElseIf fn = "warrior training" Then
            PictureBox1.Image = My.Resources.WarirorHut
        ElseIf fn = "spy training" Then
            PictureBox1.Image = My.Resources.spy
        ElseIf fn = "boat hut" Then
            PictureBox1.Image = My.Resources.Boat
        ElseIf fn = "balloon hut" Then
            PictureBox1.Image = My.Resources.Balloon

        ElseIf fn = "firewarrior training" Then
            PictureBox1.Image = My.Resources.FW
        ElseIf fn = "preacher training" Then
            PictureBox1.Image = My.Resources.preacher


        ElseIf fn = "starting mana" Then
            PictureBox1.Image = My.Resources.spells
        ElseIf fn = "max mana" Then
            PictureBox1.Image = My.Resources.spells

        ElseIf fn = "aod duration" Then
            ' "aod duration" is tested exactly before the Contains("aod") test below, which then
            ' catches only "aod kill count" and "aod blast damage".
            PictureBox1.Image = My.Resources.aod
        ElseIf fn = "firestorm duration" Then
            PictureBox1.Image = My.Resources.firestorm
        ElseIf fn = "spy disguise delay" Then
            PictureBox1.Image = My.Resources.SpyFlinch1
        ElseIf fn = "invisibilliy units effected" Then
            PictureBox1.Image = My.Resources.invisible
        ElseIf fn = "hypnosis units effected" Then
            PictureBox1.Image = My.Resources.hypnosis
        ElseIf fn = "lightning units effected" Then
            PictureBox1.Image = My.Resources.lightning
        ElseIf fn = "magic sheild units effected" Then
            PictureBox1.Image = My.Resources.magic_sheild
        ElseIf fn.Contains("aod") Then
            PictureBox1.Image = My.Resources.aod
        ElseIf fn.Contains("firewariror") Then
            PictureBox1.Image = My.Resources.BlueFireJumpingFront
        End If

        'Declares Default values
        If root = "Trees" Then
            If Obje = "Grow_Rates" Then
                ' Example: Grow_Rates with "Tree 3" gives fn "tree 3". Contains("tree") is true,
                ' so the label reads "Default Value: 2"; all six trees share this default, and 400
                ' under Wood_Ammounts.
                If fn.Contains("tree") Then
                    Label3.Text = "Default Value: 2"
                End If
            End If
            If Obje = "Wood_Ammounts" Then
                If fn.Contains("tree") Then
                    Label3.Text = "Default Value: 400"
                End If
            End If

        ElseIf root = "Spells" Then
            ' Every one of the 19 items listed under Ranges has a case here, so none of them shows
            ' "No Val".
            If Obje = "Ranges" Then
                If fn = "blast" Then
                    Label3.Text = "Default Value: 3072"
                ElseIf fn = "angle of death" Then
                    Label3.Text = "Default Value: 3072"
                ElseIf fn = "volcano" Then
                    Label3.Text = "Default Value: 3072"
                ElseIf fn = "convert" Then
                    Label3.Text = "Default Value: 8192"
                ElseIf fn = "hypnosis" Then
                    Label3.Text = "Default Value: 4096"
                ElseIf fn = "erosion" Then
                    Label3.Text = "Default Value: 4036"
                ElseIf fn = "earthquake" Then
                    Label3.Text = "Default Value: 4036"
                ElseIf fn = "flatten" Then
                    Label3.Text = "Default Value: 4036"
                ElseIf fn = "lightning" Then
                    Label3.Text = "Default Value: 6144"
                ElseIf fn = "tornado" Then
                    Label3.Text = "Default Value: 4096"
                ElseIf fn = "firestorm" Then
                    Label3.Text = "Default Value: 4096"
                ElseIf fn = "swamp" Then
                    Label3.Text = "Default Value: 6144"
                ElseIf fn = "landbridge" Then
                    Label3.Text = "Default Value: 5120"
                ElseIf fn = "swarm" Then
                    Label3.Text = "Default Value: 6144"
                ElseIf fn = "invisibillity" Then
                    Label3.Text = "Default Value: 4096"
                ElseIf fn = "magic sheild" Then
                    Label3.Text = "Default Value: 4096"
                ElseIf fn = "bloodlust" Then
                    Label3.Text = "Default Value: 4096"
                ElseIf fn = "teleport" Then
                    Label3.Text = "Default Value: 65536"
                ElseIf fn = "ghost army" Then
                    Label3.Text = "Default Value: 4096"
                End If
            End If

            ' All 17 listed Mana Requirments items have a case. The teleport case here matches no
            ' item in that list.
            If Obje = "Mana Requirments" Then
                If fn = "blast" Then
                    Label3.Text = "Default Value: 10000"
                ElseIf fn = "angle of death" Then
                    Label3.Text = "Default Value: 510000"
                ElseIf fn = "volcano" Then
                    Label3.Text = "Default Value: 800000"
                ElseIf fn = "convert" Then
                    Label3.Text = "Default Value: 10000"
                ElseIf fn = "hypnosis" Then
                    Label3.Text = "Default Value: 85000"
                ElseIf fn = "erosion" Then
                    Label3.Text = "Default Value: 210000"
                ElseIf fn = "earthquake" Then
                    Label3.Text = "Default Value: 175000"
                ElseIf fn = "flatten" Then
                    Label3.Text = "Default Value: 125000"
                ElseIf fn = "lightning" Then
                    Label3.Text = "Default Value: 80000"
                ElseIf fn = "tornado" Then
                    Label3.Text = "Default Value: 90000"
                ElseIf fn = "firestorm" Then
                    Label3.Text = "Default Value: 400000"
                ElseIf fn = "swamp" Then
                    Label3.Text = "Default Value: 100000"
                ElseIf fn = "landbridge" Then
                    Label3.Text = "Default Value: 70000"
                ElseIf fn = "swarm" Then
                    Label3.Text = "Default Value: 40000"
                ElseIf fn = "invisibillity" Then
                    Label3.Text = "Default Value: 50000"
                ElseIf fn = "magic sheild" Then
                    Label3.Text = "Default Value: 60000"
                ElseIf fn = "teleport" Then
                    Label3.Text = "Default Value: 65536"
                ElseIf fn = "ghost army" Then
                    Label3.Text = "Default Value: 18000"
                End If
            End If

            ' Bloodlust is listed under Charge Time but has no case here. It keeps "No Val", so
            ' the default button fills the box with text that fails the number check.
            If Obje = "Charge Time" Then
                If fn = "blast" Then
                    Label3.Text = "Default Value: 30"
                ElseIf fn = "angle of death" Then
                    Label3.Text = "Default Value: 300"
                ElseIf fn = "volcano" Then
                    Label3.Text = "Default Value: 300"
                ElseIf fn = "convert" Then
                    Label3.Text = "Default Value: 300"
                ElseIf fn = "hypnosis" Then
                    Label3.Text = "Default Value: 240"
                ElseIf fn = "erosion" Then
                    Label3.Text = "Default Value: 240"
                ElseIf fn = "earthquake" Then
                    Label3.Text = "Default Value: 240"
                ElseIf fn = "flatten" Then
                    Label3.Text = "Default Value: 240"
                ElseIf fn = "lightning" Then
                    Label3.Text = "Default Value: 180"
                ElseIf fn = "tornado" Then
                    Label3.Text = "Default Value: 180"
                ElseIf fn = "firestorm" Then
                    Label3.Text = "Default Value: 180"
                ElseIf fn = "swamp" Then
                    Label3.Text = "Default Value: 180"
                ElseIf fn = "landbridge" Then
                    Label3.Text = "Default Value: 180"
                ElseIf fn = "swarm" Then
                    Label3.Text = "Default Value: 45"
                ElseIf fn = "invisibillity" Then
                    Label3.Text = "Default Value: 120"
                ElseIf fn = "magic sheild" Then
                    Label3.Text = "Default Value: 120"
                ElseIf fn = "teleport" Then
                    Label3.Text = "Default Value: 120"
                ElseIf fn = "ghost army" Then
                    Label3.Text = "Default Value: 60"
                ElseIf fn = "teleport" Then
                    Label3.Text = "Default Value: 120"
                ElseIf fn = "armageddon" Then
                    Label3.Text = "Default Value: 60"
                End If
            End If

            ' All 20 items listed under Available Slots have a case here.
            If Obje = "Available Slots" Then
                If fn = "blast" Then
                    Label3.Text = "Default Value: 4"
                ElseIf fn = "angle of death" Then
                    Label3.Text = "Default Value: 1"
                ElseIf fn = "volcano" Then
                    Label3.Text = "Default Value: 1"
                ElseIf fn = "convert" Then
                    Label3.Text = "Default Value: 4"
                ElseIf fn = "hypnosis" Then
                    Label3.Text = "Default Value: 3"
                ElseIf fn = "erosion" Then
                    Label3.Text = "Default Value: 2"
                ElseIf fn = "earthquake" Then
                    Label3.Text = "Default Value: 2"
                ElseIf fn = "flatten" Then
                    Label3.Text = "Default Value: 3"
                ElseIf fn = "lightning" Then
                    Label3.Text = "Default Value: 4"
                ElseIf fn = "tornado" Then
                    Label3.Text = "Default Value: 3"
                ElseIf fn = "firestorm" Then
                    Label3.Text = "Default Value: 2"
                ElseIf fn = "swamp" Then
                    Label3.Text = "Default Value: 3"
                ElseIf fn = "landbridge" Then
                    Label3.Text = "Default Value: 4"
                ElseIf fn = "swarm" Then
                    Label3.Text = "Default Value: 4"
                ElseIf fn = "invisibillity" Then
                    Label3.Text = "Default Value: 4"
                ElseIf fn = "magic sheild" Then
                    Label3.Text = "Default Value: 4"
                ElseIf fn = "bloodlust" Then
                    Label3.Text = "Default Value: 4"
                ElseIf fn = "ghost army" Then
                    Label3.Text = "Default Value: 4"
                ElseIf fn = "teleport" Then
                    Label3.Text = "Default Value: 4"
                ElseIf fn = "armageddon" Then
                    Label3.Text = "Default Value: 1"
                End If
            End If

        ElseIf Obje = "Walking Speeds" Then
            If fn = "brave" Then
                Label3.Text = "Default Value: 70"
            ElseIf fn = "warrior" Then
                Label3.Text = "Default Value: 59"
            ElseIf fn = "preist" Then
                Label3.Text = "Default Value: 58"
            ElseIf fn = "spy" Then
                Label3.Text = "Default Value: 66"
            ElseIf fn = "firewarrior" Then
                Label3.Text = "Default Value: 55"
            ElseIf fn = "shaman" Then
                Label3.Text = "Default Value: 58"
            End If

        ElseIf Obje = "Max Health" Then
            If fn = "brave" Then
                Label3.Text = "Default Value: 1000"
            ElseIf fn = "warrior" Then
                Label3.Text = "Default Value: 1800"
            ElseIf fn = "preist" Then
                Label3.Text = "Default Value: 1100"
            ElseIf fn = "spy" Then
                Label3.Text = "Default Value: 600"
            ElseIf fn = "firewarrior" Then
                Label3.Text = "Default Value: 700"
            ElseIf fn = "shaman" Then
                Label3.Text = "Default Value: 2000"
            End If

        ElseIf Obje = "Tower Ranges" Then
            If fn = "brave" Then
                Label3.Text = "Default Value: 5"
            ElseIf fn = "warrior" Then
                Label3.Text = "Default Value: 8"
            ElseIf fn = "preist" Then
                Label3.Text = "Default Value: 5"
            ElseIf fn = "spy" Then
                Label3.Text = "Default Value: 10"
            ElseIf fn = "firewarrior" Then
                Label3.Text = "Default Value: 8"
            ElseIf fn = "shaman" Then
                Label3.Text = "Default Value: 5"
            End If

        ElseIf Obje = "Mana Value" Then
            If fn = "brave" Then
                Label3.Text = "Default Value: 15"
            ElseIf fn = "warrior" Then
                Label3.Text = "Default Value: 4"
            ElseIf fn = "preist" Then
                Label3.Text = "Default Value: 4"
            ElseIf fn = "spy" Then
                Label3.Text = "Default Value: 4"
            ElseIf fn = "firewarrior" Then
                Label3.Text = "Default Value: 8"
            ElseIf fn = "shaman" Then
                Label3.Text = "Default Value: 30"
            End If

        ElseIf Obje = "Attack Power" Then
            If fn = "brave" Then
                Label3.Text = "Default Value: 60"
            ElseIf fn = "warrior" Then
                Label3.Text = "Default Value: 360"
            ElseIf fn = "preist" Then
                Label3.Text = "Default Value: 60"
            ElseIf fn = "spy" Then
                Label3.Text = "Default Value: 60"
            ElseIf fn = "firewarrior" Then
                Label3.Text = "Default Value: 60"
            ElseIf fn = "shaman" Then
                Label3.Text = "Default Value: 60"
            ElseIf fn.Contains("blast rate") Then
                Label3.Text = "Default Value: 25"
            ElseIf fn.Contains("blast damage") Then
                Label3.Text = "Default Value: 100"
            End If


        ElseIf Obje = "Wood Requirment" Then
            ' All eleven Wood Requirment items have a case, including "??" with 300.
            If fn = "hut 1" Then
                Label3.Text = "Default Value: 300"
            ElseIf fn = "hut 2" Then
                Label3.Text = "Default Value: 300"
            ElseIf fn = "hut 3" Then
                Label3.Text = "Default Value: 300"
            ElseIf fn = "tower" Then
                Label3.Text = "Default Value: 500"
            ElseIf fn = "preacher training" Then
                Label3.Text = "Default Value: 800"
            ElseIf fn = "spy training" Then
                Label3.Text = "Default Value: 800"
            ElseIf fn = "warrior training" Then
                Label3.Text = "Default Value: 800"
            ElseIf fn = "firewarrior training" Then
                Label3.Text = "Default Value: 800"
            ElseIf fn = "??" Then
                Label3.Text = "Default Value: 300"
            ElseIf fn = "boat hut" Then
                Label3.Text = "Default Value: 500"
            ElseIf fn = "balloon hut" Then
                Label3.Text = "Default Value: 800"
            End If


        ElseIf Obje = "Training Mana Cost" Then
            ' Contains matches the full item texts "spy training", "preacher training" and
            ' "firewarrior training"; warrior training is matched exactly.
            If fn = "warrior training" Then
                Label3.Text = "Default Value: 3500"
            ElseIf fn.Contains("spy") Then
                Label3.Text = "Default Value: 4000"
            ElseIf fn.Contains("preacher") Then
                Label3.Text = "Default Value: 3500"
            ElseIf fn.Contains("firewarrior") Then
                Label3.Text = "Default Value: 4000"
            End If

        ElseIf Obje = "Wood Required" Then
            If fn = "boat" Then
                Label3.Text = "Default Value: 400"
            ElseIf fn.Contains("balloon") Then
                Label3.Text = "Default Value: 300"
            End If

        ElseIf Obje = "Life Time" Then
            If fn = "boat" Then
                Label3.Text = "Default Value: 5000"
            ElseIf fn.Contains("balloon") Then
                Label3.Text = "Default Value: 5000"
            End If

        ElseIf Obje = "Spell Unit Effect" Then
            ' "aod blast damage" is tested exactly first, and the remaining Spell Unit Effect
            ' items are matched with Contains.
            If fn = "aod blast damage" Then
                Label3.Text = "Default Value: 10"
            ElseIf fn.Contains("aod kill count") Then
                Label3.Text = "Default Value: 40"
            ElseIf fn.Contains("hypnosis units effected") Then
                Label3.Text = "Default Value: 6"
            ElseIf fn.Contains("invisibilliy units effected") Then
                Label3.Text = "Default Value: 6"
            ElseIf fn.Contains("lightning units effected") Then
                Label3.Text = "Default Value: 6"
            ElseIf fn.Contains("magic sheild units effected") Then
                Label3.Text = "Default Value: 6"
            ElseIf fn.Contains("spy disguise delay") Then
                Label3.Text = "Default Value: 63"
            End If

        ElseIf Obje = "AoD Lifetime" Then
            If fn = "aod duration" Then
                Label3.Text = "Default Value: 2500"
            End If

        ElseIf Obje = "Firestorm Duration" Then
            If fn = "firestorm duration" Then
                Label3.Text = "Default Value: 220"
            End If

        ElseIf Obje = "General" Then
            If fn = "max mana" Then
                ' 1000000 lies within the Int32 range, so this default passes the number check
                ' when copied into the box.
                Label3.Text = "Default Value: 1000000"
            ElseIf fn = "starting mana" Then
                Label3.Text = "Default Value: 30000"
            End If

        ElseIf Obje = "Huts" Then
            If fn = "small hut" Then
                Label3.Text = "Default Value: 100"
            ElseIf fn = "medium hut" Then
                Label3.Text = "Default Value: 110"
            ElseIf fn = "large hut" Then
                Label3.Text = "Default Value: 120"
            End If
        End If

        ' Label2 is set before MaskedTextBox1. The TextChanged handler rebuilds the value name
        ' from Label2, so this order makes any write-back go to the newly selected item rather
        ' than the previous one.
        Label2.Text = "Object: " + ListBox1.SelectedItem.ToString
        ' Example: root "Units", Obje "Max Health" and item "Spy" read the value "UnitsMax
        ' HealthSpy". If the key is absent, GetValue returns Nothing and the box is empty. If the
        ' key exists but the value does not, the default "Nothing" fails the number check, which
        ' clears the box and shows the warning. A stored number fires TextChanged and is written
        ' straight back unchanged.
        MaskedTextBox1.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\RalriLia\Pop Game Vals\Save", root & Obje & Label2.Text.Replace("Object: ", Nothing), "Nothing")
    End Sub

    ''' <summary>
    ''' Saves on every text change, so each keystroke that leaves a valid Int32 writes the value;
    ''' typing "250" writes "2", then "25", then "250". Empty text equals Nothing in a VB string
    ''' comparison and is skipped, so clearing the box leaves the stored value as it was.
    ''' </summary>
    Private Sub MaskedTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.TextChanged
        If Not MaskedTextBox1.Text = Nothing Then

            'Only numbers are saved
            Try
                ' The result is discarded; the call only tests whether the text converts. Letters
                ' or a number outside the Int32 range, such as "3000000000", throw and land in the
                ' Catch.
                Convert.ToInt32(MaskedTextBox1.Text)

                ' Stores the text as typed, as a string value, under root & Obje & the item text
                ' taken back out of Label2.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\RalriLia\Pop Game Vals\Save", root & Obje & Label2.Text.Replace("Object: ", Nothing), MaskedTextBox1.Text)
            Catch ex As Exception
                ' Clear raises TextChanged again with empty text, which the Nothing test skips, so
                ' the warning appears once per bad entry.
                MaskedTextBox1.Clear()
                MsgBox("Warning: This is not a number, application will not process this until it is one.")
            End Try

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Strips the label prefix, so "Default Value: 3072" becomes "3072". Setting Text then runs
        ' MaskedTextBox1_TextChanged, which validates the value and stores it.
        MaskedTextBox1.Text = Label3.Text.Replace("Default Value: ", Nothing)
    End Sub

    ''' <summary>
    ''' Both checks use paths relative to the current directory. End stops the whole program at once
    ''' if the helper executable or Default.conf is absent.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Computer.FileSystem.FileExists("teddy.exe") = False Then
            MsgBox("Error: Missing Constants Encrypt/Decrypter!", MsgBoxStyle.Critical)
            End
        End If

        'Gets Reg Val
        Dim ConfImported As Object

        ' Reads the flag, returning 0 when the value is missing or the key exists without it.
        ConfImported = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\RalriLia\Pop Game Vals\Save", "NoRegistery", 0)

        ' The empty Then branch means only a flag equal to "1" skips the import. Any other value,
        ' including the 0 default, imports Default.conf again on this start and overwrites edited
        ' values that share names with it.
        If ConfImported = "1" Then

        Else
            If My.Computer.FileSystem.FileExists("Default.conf") = False Then
                MsgBox("Error: Cannot load default registery!", MsgBoxStyle.Critical)
                End
            End If

            ' Shell returns as soon as reg.exe starts minimized with focus, so
            ' the form keeps loading while the import runs. The quotes keep a path with spaces as
            ' one argument. Values in the file overwrite stored values of the same name.
            Shell("REG IMPORT " & """" & "Default.conf" & """" & " ", AppWinStyle.MinimizedFocus)
        End If

        ' Expands every node so all sections can be picked without opening groups first.
        TreeView1.ExpandAll()
    End Sub

    Private Sub PopreFourmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopreFourmToolStripMenuItem.Click
        ' Process.Start on an address opens it through the shell in the default browser.
        System.Diagnostics.Process.Start("http://popre.net/forum/")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Shows the credits text in an information box; it has no effect on any stored value.
        MsgBox("Images From: " + ControlChars.NewLine + "Populous Webdesign kit" + ControlChars.NewLine + "Alacns 3D World Editor" + ControlChars.NewLine + ControlChars.NewLine + "Written By: Jordan Example" + ControlChars.NewLine + "copyright (C) Roleplay 2 Dev 2012", MsgBoxStyle.Information)
    End Sub

    Private Sub ExpandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandToolStripMenuItem.Click
        ' Expands every node again after a collapse.
        TreeView1.ExpandAll()
    End Sub

    Private Sub CollpseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollpseToolStripMenuItem.Click
        ' Collapses every node; the current selection and the list are not changed by this.
        TreeView1.CollapseAll()
    End Sub


    ''' <summary>
    ''' End stops the process at once, without closing the form normally.
    ''' </summary>
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        End
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' SaveKey is untyped and returns Object, and the comparison with True is late bound. The
        ' message shows CurDir() because SaveKey writes export.conf relative to the current
        ' directory.
        If Me.SaveKey = True Then
            MsgBox("Save Completed!" + ControlChars.NewLine + "Your file has been saved to:" + ControlChars.NewLine + CurDir(), MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Exports the whole Save key to export.conf through reg.exe. It returns True as soon as Shell
    ''' has launched the command, without waiting, so the file may still be in progress when the
    ''' caller reports success. It returns False only when Kill's surrounding code or Shell itself
    ''' throws.
    ''' </summary>
    Public Function SaveKey()
        Try
            'Try to delete last key so no overwite confirmation
            Try
                ' Kill throws when the file does not exist, and the inner Catch swallows that
                ' case.
                Kill("export.conf")
            Catch ex As Exception
                'Ignore no file or something like this
            End Try

            'Saves Reg Key to File            
            Shell("REG EXPORT " & """" & "HKCU\Software\RalriLia\Pop Game Vals\Save" & """" & " " & "export.conf", AppWinStyle.MinimizedFocus)
            ' Reached once reg.exe has been started, whatever its own outcome.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    'Returns the value of a reg key
    Public Function RegQuery(ByVal name)
        ' Empty default, so a missing value prints as nothing after " =  " in the saved file. When
        ' the key itself is absent, GetValue returns Nothing, and & also treats that as empty
        ' text.
        Dim value As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\RalriLia\Pop Game Vals\Save", name, "")
        Return value
    End Function

    'Small functions
    Private Sub write(ByVal text)
        ' path is the field set by the save dialog. WriteAllText with append True creates the file
        ' if needed and adds to its end, and the added NewLine makes each call one line.
        My.Computer.FileSystem.WriteAllText(path, text & ControlChars.NewLine, True)
    End Sub

    ''' <summary>
    ''' Builds the balance file from the values stored in the registry, not from the controls, in a
    ''' fixed order of sections. Each line pairs a constant name with a value read by a name that
    ''' must match what TreeView1_AfterSelect and the list produce. The text of TextBox1 is appended
    ''' at the end.
    ''' </summary>
    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click
        'ShowDialog seems to be giving a filler file, so a  Stream is used.
        Dim myStream As System.IO.Stream

        ' A local SaveFileDialog is created for each save, so settings such as RestoreDirectory
        ' apply to this call only.
        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.Filter = "Constant File (*.dat)|*.dat|All files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 0
        saveFileDialog1.RestoreDirectory = True

        'Set file path
        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' OpenFile creates the chosen file or opens it. path is set only when a stream comes
            ' back, and the stream is closed at once so it does not hold the file while write
            ' appends to it.
            myStream = saveFileDialog1.OpenFile()
            If (myStream IsNot Nothing) Then
                path = saveFileDialog1.FileName
                myStream.Close()
            End If
        Else
            ' Cancelling the dialog ends the save before any file is touched.
            Exit Sub
        End If

        'deletes same file, so it can be written too while opening
        Try
            ' write only appends, so deleting the file first makes the output start empty rather
            ' than growing on each save to the same name.
            Kill(path)
        Catch ex As Exception
            'Ignore no file or path is nothing
        End Try

        'Writes From Registry to file :D
        write("##########################")
        ' The header lines are written as they are, each on its own line.
        write("#   POP3 BALANCE FILE  ")
        write("##########################")

        write("# Tree Grow Rates")
        ' Example: a value "TreesGrow_RatesTree 1" holding "2" gives the line
        ' "P3CONST_TREE1_WOOD_GROW =  2".
        write("P3CONST_TREE1_WOOD_GROW =  " & RegQuery("TreesGrow_RatesTree 1"))
        write("P3CONST_TREE2_WOOD_GROW =  " & RegQuery("TreesGrow_RatesTree 2"))
        write("P3CONST_TREE3_WOOD_GROW =  " & RegQuery("TreesGrow_RatesTree 3"))
        write("P3CONST_TREE4_WOOD_GROW =  " & RegQuery("TreesGrow_RatesTree 4"))
        write("P3CONST_TREE5_WOOD_GROW =  " & RegQuery("TreesGrow_RatesTree 5"))
        write("P3CONST_TREE6_WOOD_GROW =  " & RegQuery("TreesGrow_RatesTree 6"))

        ' The leading NewLine plus the one write adds leaves a blank line before each section
        ' header.
        write(ControlChars.NewLine + "# Wood Ammount")
        write("P3CONST_TREE1_WOOD_VALUE =  " & RegQuery("TreesWood_AmmountsTree 1"))
        write("P3CONST_TREE2_WOOD_VALUE =  " & RegQuery("TreesWood_AmmountsTree 2"))
        write("P3CONST_TREE3_WOOD_VALUE =  " & RegQuery("TreesWood_AmmountsTree 3"))
        write("P3CONST_TREE4_WOOD_VALUE =  " & RegQuery("TreesWood_AmmountsTree 4"))
        write("P3CONST_TREE5_WOOD_VALUE =  " & RegQuery("TreesWood_AmmountsTree 5"))
        write("P3CONST_TREE6_WOOD_VALUE =  " & RegQuery("TreesWood_AmmountsTree 6"))

        write(ControlChars.NewLine + "# Ranges")
        ' The order of lines here differs from the list order; only the value names must match.
        write("P3CONST_SP_W_RANGE_BLAST =  " & RegQuery("SpellsRangesBlast"))
        write("P3CONST_SP_W_RANGE_BOLT =  " & RegQuery("SpellsRangesLightning"))
        write("P3CONST_SP_W_RANGE_PLAGUE =  " & RegQuery("SpellsRangesSwarm"))
        write("P3CONST_SP_W_RANGE_INVIS =  " & RegQuery("SpellsRangesInvisibillity"))
        write("P3CONST_SP_W_RANGE_FIREST =  " & RegQuery("SpellsRangesFirestorm"))
        write("P3CONST_SP_W_RANGE_HYPNO =  " & RegQuery("SpellsRangesHypnosis"))
        write("P3CONST_SP_W_RANGE_GARMY =  " & RegQuery("SpellsRangesGhost Army"))
        write("P3CONST_SP_W_RANGE_EROSION =  " & RegQuery("SpellsRangesErosion"))
        write("P3CONST_SP_W_RANGE_LBRIDGE =  " & RegQuery("SpellsRangesLandbridge"))
        write("P3CONST_SP_W_RANGE_AOD =  " & RegQuery("SpellsRangesAngle Of Death"))
        write("P3CONST_SP_W_RANGE_QUAKE =  " & RegQuery("SpellsRangesEarthquake"))
        write("P3CONST_SP_W_RANGE_FLATTEN =  " & RegQuery("SpellsRangesFlatten"))
        write("P3CONST_SP_W_RANGE_VOLCANO =  " & RegQuery("SpellsRangesVolcano"))
        write("P3CONST_SP_W_RANGE_CONVERT_WILD =  " & RegQuery("SpellsRangesConvert"))
        write("P3CONST_SP_W_RANGE_SHIELD =  " & RegQuery("SpellsRangesMagic Sheild"))
        write("P3CONST_SP_W_RANGE_TELEPORT =  " & RegQuery("SpellsRangesTeleport"))
        write("P3CONST_SP_W_RANGE_BLOODLUST =  " & RegQuery("SpellsRangesBloodlust"))
        write("P3CONST_SP_W_RANGE_WWIND =  " & RegQuery("SpellsRangesTornado"))
        write("P3CONST_SP_W_RANGE_SWAMP =  " & RegQuery("SpellsRangesSwamp"))

        write(ControlChars.NewLine + "# Mana Requirements")
        write("P3CONST_SPELL_BLAST =  " & RegQuery("SpellsMana RequirmentsBlast"))
        write("P3CONST_SPELL_CONVERT_WILD =  " & RegQuery("SpellsMana RequirmentsConvert"))
        write("P3CONST_SPELL_GARMY =  " & RegQuery("SpellsMana RequirmentsGhost Army"))
        write("P3CONST_SPELL_PLAGUE =  " & RegQuery("SpellsMana RequirmentsSwarm"))
        write("P3CONST_SPELL_INVIS =  " & RegQuery("SpellsMana RequirmentsInvisibillity"))
        write("P3CONST_SPELL_SHIELD =  " & RegQuery("SpellsMana RequirmentsMagic Sheild"))
        write("P3CONST_SPELL_LBRIDGE =  " & RegQuery("SpellsMana RequirmentsLandbridge"))
        write("P3CONST_SPELL_BOLT =  " & RegQuery("SpellsMana RequirmentsLightning"))
        write("P3CONST_SPELL_HYPNO =  " & RegQuery("SpellsMana RequirmentsHypnosis"))
        write("P3CONST_SPELL_WWIND =  " & RegQuery("SpellsMana RequirmentsTornado"))
        write("P3CONST_SPELL_SWAMP =  " & RegQuery("SpellsMana RequirmentsSwamp"))
        write("P3CONST_SPELL_FLATTEN =  " & RegQuery("SpellsMana RequirmentsFlatten"))
        write("P3CONST_SPELL_QUAKE =  " & RegQuery("SpellsMana RequirmentsEarthquake"))
        write("P3CONST_SPELL_EROSION =  " & RegQuery("SpellsMana RequirmentsErosion"))
        write("P3CONST_SPELL_FIREST =  " & RegQuery("SpellsMana RequirmentsFirestorm"))
        write("P3CONST_SPELL_AOD =  " & RegQuery("SpellsMana RequirmentsAngle Of Death"))
        write("P3CONST_SPELL_VOLCANO =  " & RegQuery("SpellsMana RequirmentsVolcano"))

        write(ControlChars.NewLine + "# Charge Time")
        ' Every one of the 20 Charge Time items has a line here, including Bloodlust, Teleport and
        ' Armageddon.
        write("P3CONST_SPELL_AOD_OPT_S =  " & RegQuery("SpellsCharge TimeAngle Of Death"))
        write("P3CONST_SPELL_VOLCANO_OPT_S =  " & RegQuery("SpellsCharge TimeVolcano"))
        write("P3CONST_SPELL_CONVERT_WILD_OPT_S =  " & RegQuery("SpellsCharge TimeConvert"))
        write("P3CONST_SPELL_HYPNO_OPT_S =  " & RegQuery("SpellsCharge TimeHypnosis"))
        write("P3CONST_SPELL_EROSION_OPT_S =  " & RegQuery("SpellsCharge TimeErosion"))
        write("P3CONST_SPELL_QUAKE_OPT_S =  " & RegQuery("SpellsCharge TimeEarthquake"))
        write("P3CONST_SPELL_FLATTEN_OPT_S =  " & RegQuery("SpellsCharge TimeFlatten"))
        write("P3CONST_SPELL_BOLT_OPT_S =  " & RegQuery("SpellsCharge TimeLightning"))
        write("P3CONST_SPELL_WWIND_OPT_S =  " & RegQuery("SpellsCharge TimeTornado"))
        write("P3CONST_SPELL_FIREST_OPT_S =  " & RegQuery("SpellsCharge TimeFirestorm"))
        write("P3CONST_SPELL_SWAMP_OPT_S =  " & RegQuery("SpellsCharge TimeSwamp"))
        write("P3CONST_SPELL_LBRIDGE_OPT_S =  " & RegQuery("SpellsCharge TimeLandbridge"))
        write("P3CONST_SPELL_PLAGUE_OPT_S =  " & RegQuery("SpellsCharge TimeSwarm"))
        write("P3CONST_SPELL_INVIS_OPT_S =  " & RegQuery("SpellsCharge TimeInvisibillity"))
        write("P3CONST_SPELL_SHIELD_OPT_S =  " & RegQuery("SpellsCharge TimeMagic Sheild"))
        write("P3CONST_SPELL_BLOODLUST_OPT_S =  " & RegQuery("SpellsCharge TimeBloodlust"))
        write("P3CONST_SPELL_TELEPORT_OPT_S =  " & RegQuery("SpellsCharge TimeTeleport"))
        write("P3CONST_SPELL_BLAST_OPT_S =  " & RegQuery("SpellsCharge TimeBlast"))
        write("P3CONST_SPELL_GARMY_OPT_S =  " & RegQuery("SpellsCharge TimeGhost Army"))
        write("P3CONST_SPELL_ARMAGEDDON_OPT_S =  " & RegQuery("SpellsCharge TimeArmageddon"))

        write(ControlChars.NewLine + "# Available Slots")
        write("P3CONST_SP_1_OFF_MAX_AOD =  " & RegQuery("SpellsAvailable SlotsAngle Of Death"))
        write("P3CONST_SP_1_OFF_MAX_VOLCANO =  " & RegQuery("SpellsAvailable SlotsVolcano"))
        write("P3CONST_SP_1_OFF_MAX_CONVERT_WILD =  " & RegQuery("SpellsAvailable SlotsConvert"))
        write("P3CONST_SP_1_OFF_MAX_HYPNO =  " & RegQuery("SpellsAvailable SlotsHypnosis"))
        write("P3CONST_SP_1_OFF_MAX_EROSION =  " & RegQuery("SpellsAvailable SlotsErosion"))
        write("P3CONST_SP_1_OFF_MAX_QUAKE =  " & RegQuery("SpellsAvailable SlotsEarthquake"))
        write("P3CONST_SP_1_OFF_MAX_FLATTEN =  " & RegQuery("SpellsAvailable SlotsFlatten"))
        write("P3CONST_SP_1_OFF_MAX_BOLT =  " & RegQuery("SpellsAvailable SlotsLightning"))
        write("P3CONST_SP_1_OFF_MAX_WWIND =  " & RegQuery("SpellsAvailable SlotsTornado"))
        write("P3CONST_SP_1_OFF_MAX_FIREST =  " & RegQuery("SpellsAvailable SlotsFirestorm"))
        write("P3CONST_SP_1_OFF_MAX_SWAMP =  " & RegQuery("SpellsAvailable SlotsSwamp"))
        write("P3CONST_SP_1_OFF_MAX_LBRIDGE =  " & RegQuery("SpellsAvailable SlotsLandbridge"))
        write("P3CONST_SP_1_OFF_MAX_PLAGUE =  " & RegQuery("SpellsAvailable SlotsSwarm"))
        write("P3CONST_SP_1_OFF_MAX_INVIS =  " & RegQuery("SpellsAvailable SlotsInvisibillity"))
        write("P3CONST_SP_1_OFF_MAX_SHIELD =  " & RegQuery("SpellsAvailable SlotsMagic Sheild"))
        write("P3CONST_SP_1_OFF_MAX_BLOODLUST =  " & RegQuery("SpellsAvailable SlotsBloodlust"))
        write("P3CONST_SP_1_OFF_MAX_TELEPORT =  " & RegQuery("SpellsAvailable SlotsTeleport"))
        write("P3CONST_SP_1_OFF_MAX_BLAST =  " & RegQuery("SpellsAvailable SlotsBlast"))
        write("P3CONST_SP_1_OFF_MAX_GARMY =  " & RegQuery("SpellsAvailable SlotsGhost Army"))
        write("P3CONST_SP_1_OFF_MAX_ARMAGEDDON =  " & RegQuery("SpellsAvailable SlotsArmageddon"))

        write(ControlChars.NewLine + "# Walking Speeds")
        write("P3CONST_BRAVE_SPEED =  " & RegQuery("UnitsWalking SpeedsBrave"))
        write("P3CONST_WARRIOR_SPEED =  " & RegQuery("UnitsWalking SpeedsWarrior"))
        write("P3CONST_RELIGIOUS_SPEED =  " & RegQuery("UnitsWalking SpeedsPreist"))
        write("P3CONST_SPY_SPEED =  " & RegQuery("UnitsWalking SpeedsSpy"))
        write("P3CONST_SUPER_WARRIOR_SPEED =  " & RegQuery("UnitsWalking SpeedsFireWarrior"))
        write("P3CONST_MEDICINE_MAN_SPEED =  " & RegQuery("UnitsWalking SpeedsShaman"))

        write(ControlChars.NewLine + "# Max Health")
        write("P3CONST_LIFE_BRAVE =  " & RegQuery("UnitsMax HealthBrave"))
        write("P3CONST_LIFE_WARR =  " & RegQuery("UnitsMax HealthWarrior"))
        write("P3CONST_LIFE_SPY =  " & RegQuery("UnitsMax HealthSpy"))
        write("P3CONST_LIFE_PREACH =  " & RegQuery("UnitsMax HealthPreist"))
        write("P3CONST_LIFE_SWARR =  " & RegQuery("UnitsMax HealthFireWarrior"))
        write("P3CONST_LIFE_SHAMEN =  " & RegQuery("UnitsMax HealthShaman"))
        ' "# value" is written as a literal comment line after the Max Health entries.
        write("# value")

        write(ControlChars.NewLine + "# Tower Ranges")
        write("P3CONST_BRAVE_DT_RADIUS =  " & RegQuery("UnitsTower RangesBrave"))
        write("P3CONST_WARRIOR_DT_RADIUS =  " & RegQuery("UnitsTower RangesWarrior"))
        write("P3CONST_RELIGIOUS_DT_RADIUS =  " & RegQuery("UnitsTower RangesPreist"))
        write("P3CONST_SPY_DT_RADIUS =  " & RegQuery("UnitsTower RangesSpy"))
        write("P3CONST_SUPER_WARRIOR_DT_RADIUS =  " & RegQuery("UnitsTower RangesFireWarrior"))
        write("P3CONST_MEDICINE_MAN_DT_RADIUS =  " & RegQuery("UnitsTower RangesShaman"))

        write(ControlChars.NewLine + "# Mana Value")
        write("P3CONST_MANA_F_BRAVE =  " & RegQuery("UnitsMana ValueBrave"))
        write("P3CONST_MANA_F_WARR =  " & RegQuery("UnitsMana ValueWarrior"))
        write("P3CONST_MANA_F_SPY =  " & RegQuery("UnitsMana ValueSpy"))
        write("P3CONST_MANA_F_PREACH =  " & RegQuery("UnitsMana ValuePreist"))
        write("P3CONST_MANA_F_SWARR =  " & RegQuery("UnitsMana ValueFireWarrior"))
        write("P3CONST_MANA_F_SHAMEN =  " & RegQuery("UnitsMana ValueShaman"))

        write(ControlChars.NewLine + "# Attack Power")
        write("P3CONST_FIGHT_DAMAGE_BRAVE =  " & RegQuery("UnitsAttack PowerBrave"))
        write("P3CONST_FIGHT_DAMAGE_WARR =  " & RegQuery("UnitsAttack PowerWarrior"))
        write("P3CONST_FIGHT_DAMAGE_SPY =  " & RegQuery("UnitsAttack PowerSpy"))
        write("P3CONST_FIGHT_DAMAGE_PREACH =  " & RegQuery("UnitsAttack PowerPreist"))
        write("P3CONST_FIGHT_DAMAGE_SWARR =  " & RegQuery("UnitsAttack PowerFireWarrior"))
        write("P3CONST_FIGHT_DAMAGE_SHAMAN =  " & RegQuery("UnitsAttack PowerShaman"))
        ' These two names include the "FireWariror" item texts exactly as the Attack Power list
        ' adds them.
        write("P3CONST_SW_BLAST_DAMAGE =  " & RegQuery("UnitsAttack PowerFireWariror Blast Damage"))
        write("P3CONST_SW_FIRE_RATE =  " & RegQuery("UnitsAttack PowerFireWariror Blast Rate"))

        write(ControlChars.NewLine + "# Wood Requirments")
        write("P3CONST_WOOD_HUT_1 =  " & RegQuery("BuildingsWood RequirmentHut 1"))
        write("P3CONST_WOOD_HUT_2 =  " & RegQuery("BuildingsWood RequirmentHut 2"))
        write("P3CONST_WOOD_HUT_3 =  " & RegQuery("BuildingsWood RequirmentHut 3"))
        write("P3CONST_WOOD_DRUM_TOWER =  " & RegQuery("BuildingsWood RequirmentTower"))
        write("P3CONST_WOOD_TEMPLE =  " & RegQuery("BuildingsWood RequirmentPreacher Training"))
        write("P3CONST_WOOD_SPY_HUT =  " & RegQuery("BuildingsWood RequirmentSpy Training"))
        write("P3CONST_WOOD_WARRIOR =  " & RegQuery("BuildingsWood RequirmentWarrior Training"))
        ' The "??" list item supplies the last part of this value name.
        write("P3CONST_WOOD_RECONV =  " & RegQuery("BuildingsWood Requirment??"))
        write("P3CONST_WOOD_BOAT_1 =  " & RegQuery("BuildingsWood RequirmentBoat Hut"))
        write("P3CONST_WOOD_AIR_1 =  " & RegQuery("BuildingsWood RequirmentBalloon Hut"))
        write("P3CONST_WOOD_SUPER =  " & RegQuery("BuildingsWood RequirmentFirewarrior Training"))

        write(ControlChars.NewLine + "# Training Mana Cost")
        write("P3CONST_HUMAN_TRAIN_MANA_WARR =  " & RegQuery("BuildingsTraining Mana CostWarrior Training"))
        write("P3CONST_HUMAN_TRAIN_MANA_SPY =  " & RegQuery("BuildingsTraining Mana CostSpy Training"))
        write("P3CONST_HUMAN_TRAIN_MANA_PREACH =  " & RegQuery("BuildingsTraining Mana CostPreacher Training"))
        ' The "# conversion" lines are written as literal text on either side of the FireWarrior
        ' training cost entry.
        write("# conversion")
        write("P3CONST_HUMAN_TRAIN_MANA_SWARR = " & RegQuery("BuildingsTraining Mana CostFireWarrior Training"))
        write("# conversion")

        write(ControlChars.NewLine + "# Wood Reauired")
        write("P3CONST_WOOD_VEHICLE_BOAT1 =  " & RegQuery("TranspotationWood RequiredBoat"))
        write("P3CONST_WOOD_VEHICLE_AIRSHIP_1 =  " & RegQuery("TranspotationWood RequiredBalloon"))

        write(ControlChars.NewLine + "# Life Time")
        write("P3CONST_VEHICLE_LIFE_BOAT =  " & RegQuery("TranspotationLife TimeBoat"))
        write("P3CONST_VEHICLE_LIFE_BALLOON =  " & RegQuery("TranspotationLife TimeBalloon"))

        write(ControlChars.NewLine + "# Spell Unit Effect")
        write("P3CONST_SPY_DISGUISE_DELAY =  " & RegQuery("DurationsSpell Unit EffectSpy Disguise Delay"))
        write("P3CONST_INVIS_NUM_PEOPLE =  " & RegQuery("DurationsSpell Unit EffectInvisibilliy Units Effected"))
        write("P3CONST_HYPNO_NUM_PEOPLE =  " & RegQuery("DurationsSpell Unit EffectHypnosis Units Effected"))
        write("P3CONST_LIGHTNING_NUM_KILLS =  " & RegQuery("DurationsSpell Unit EffectLightning Units Effected"))
        write("P3CONST_SHIELD_NUM_PEOPLE =  " & RegQuery("DurationsSpell Unit EffectMagic Sheild Units Effected"))
        write("P3CONST_AOD_KILL_COUNT =  " & RegQuery("DurationsSpell Unit EffectAOD Kill Count"))
        write("P3CONST_BLAST_DAMAGE_AOD =  " & RegQuery("DurationsSpell Unit EffectAOD Blast Damage"))

        write(ControlChars.NewLine + "# AoD Lifetime")
        write("P3CONST_AOD_DURATION =  " & RegQuery("DurationsAoD LifetimeAoD Duration"))

        write(ControlChars.NewLine + "# Firestorm Duration")
        write("P3CONST_FIRESTORM_DURATION =  " & RegQuery("DurationsFirestorm DurationFirestorm Duration"))

        write(ControlChars.NewLine + "# General")
        write("P3CONST_START_MANA =  " & RegQuery("ManaGeneralStarting Mana"))
        write("P3CONST_MAX_MANA =  " & RegQuery("ManaGeneralMax Mana"))

        write(ControlChars.NewLine + "# Huts")
        write("P3CONST_MANA_F_HUT_LEVEL_1 =  " & RegQuery("ManaHutsSmall Hut"))
        write("P3CONST_MANA_F_HUT_LEVEL_2 =  " & RegQuery("ManaHutsMedium Hut"))
        write("P3CONST_MANA_F_HUT_LEVEL_3 =  " & RegQuery("ManaHutsLarge Hut"))

        ' Two NewLines plus the one write adds give two blank lines before the marker. Whatever
        ' TextBox1 holds is then appended unchanged as the final part of the file.
        write(ControlChars.NewLine + ControlChars.NewLine + "######### NOT EDITED (Be Careful) #########")

        'Appends other values
        write(TextBox1.Text)
    End Sub

    'Open from *.CONF Registery File
    Private Sub OpenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem1.Click
        ' Imports a chosen .Conf file into the registry with reg.exe, replacing stored values that
        ' have the same names.
        Dim fileDialog As New OpenFileDialog

        fileDialog.InitialDirectory = Environment.CurrentDirectory
        fileDialog.Title = "Open Game Value Load"
        fileDialog.Filter = "Game Vals Conf (*.Conf)|*.Conf"
        fileDialog.FilterIndex = 1
        fileDialog.RestoreDirectory = True

        ' The dialog result is not checked; the FileName test below handles cancelling.
        fileDialog.ShowDialog()

        ' On Cancel, FileName stays empty, which equals Nothing in a VB string comparison, so
        ' nothing is imported.
        If fileDialog.FileName = Nothing Then
            Exit Sub

        End If

        ' The path is quoted so spaces stay in one argument. Shell does not wait for the import,
        ' and the value shown in MaskedTextBox1 is only reread when an item is selected again.
        Shell("REG IMPORT " & """" & fileDialog.FileName & """" & " ", AppWinStyle.MinimizedFocus)
        MsgBox("Settings Loaded!")

    End Sub


    ''' <summary>
    ''' Runs the helper executable checked at load on a chosen .dat file with the path quoted. The
    ''' message appears right after the launch, while the helper's own console window may still be
    ''' open.
    ''' </summary>
    Private Sub DecryptConstantsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DecryptConstantsToolStripMenuItem.Click
        Dim fileDialog As New OpenFileDialog

        fileDialog.InitialDirectory = Environment.CurrentDirectory
        fileDialog.Title = "Open Game Value Load"
        fileDialog.Filter = "Populous Constant File (*.dat)|*.dat"
        fileDialog.FilterIndex = 1
        fileDialog.RestoreDirectory = True


        fileDialog.ShowDialog()

        If fileDialog.FileName = Nothing Then
            Exit Sub

        End If

        ' Shell returns as soon as the helper starts, so the message box does not wait for it to
        ' finish.
        Shell("teddy.exe -e " + """" + fileDialog.FileName + """", AppWinStyle.MinimizedFocus)
        MsgBox("File Decrypted! (Close Console Window)")
    End Sub

    ''' <summary>
    ''' Runs the same helper executable on a chosen .Conf file, with the path quoted. As with the
    ''' .dat menu item, the message appears right after the launch, not after the helper finishes.
    ''' </summary>
    Private Sub EncryptConstantsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EncryptConstantsToolStripMenuItem.Click
        Dim fileDialog As New OpenFileDialog

        fileDialog.InitialDirectory = Environment.CurrentDirectory
        fileDialog.Title = "Open Game Value Load"
        fileDialog.Filter = "Game Vals Conf (*.Conf)|*.Conf"
        fileDialog.FilterIndex = 1
        fileDialog.RestoreDirectory = True

        fileDialog.ShowDialog()

        If fileDialog.FileName = Nothing Then
            Exit Sub

        End If

        Shell("teddy.exe -e " + """" + fileDialog.FileName + """", AppWinStyle.MinimizedFocus)
        MsgBox("File Encrypted! (Close Console Window)")
    End Sub
End Class
