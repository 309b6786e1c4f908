''' <summary>
''' Shows one patient's treatments and cost estimates in a two-branch tree, and drives a detail
''' panel (Behandungdetail1) and a services panel (Leistungen1) for the selected entry. Setting
''' PatientNr loads the rows through Get_Behandlungen, which rebuilds the tree and selects the first
''' row. nodeselected then pushes the chosen record number and billing settings into both panels,
''' and refresh_tabs reloads the services. Toolbar and context menu handlers create, soft-delete or
''' close records through clsDB and then rebuild the tree, while events on the shared Globals.EVH
''' object keep captions and point values current. A node's Tag holds either a record number
''' (positive) or a negative group code, and the handlers use that sign to tell the two apart.
''' </summary>
Public Class Behandlung
    Private m_patientnr As Integer
    Private m_haschanges As Boolean
    Private DB As New clsDB
    Private log As New clsLog
    Private FormReadonly As Boolean = False
    ''' <summary>
    ''' Bound WithEvents so that the Handles evh.* methods below receive Behandlung_changed,
    ''' Behandlung_Inserted and Taxpunktwert_changed raised on the shared Globals.EVH instance.
    ''' </summary>
    Private WithEvents evh As Generic_Event_Handler = Globals.EVH
    ''' <summary>
    ''' Set to True by ChangesMade and ChecketListBoxChange, and cleared only when the user answers
    ''' No in Check_Changes.
    ''' </summary>
    Public Property HasChanges As Boolean
        Set(value As Boolean)
            m_haschanges = value

        End Set
        Get
            Return m_haschanges
        End Get
    End Property
    ''' <summary>
    ''' A value of zero is ignored, leaving the previous patient and tree in place. Any other value,
    ''' even the current one, triggers a full reload, and an exception from that reload is logged
    ''' rather than raised to the caller.
    ''' </summary>
    Public Property PatientNr As Integer
        Set(value As Integer)
            Try
                If value = 0 Then Exit Property
                m_patientnr = value
                Get_Behandlungen()
            Catch ex As Exception
                log.Writelog("Behandlung: PatientNr Set: " & ex.Message, clsLog.Logtype.ApplError)
            End Try
        End Set
        Get
            Return m_patientnr
        End Get
    End Property

    ''' <summary>
    ''' Returns True when it is fine to go on: always in read-only mode or when nothing changed.
    ''' With changes pending it asks the user; Yes keeps HasChanges set, and No discards the flag.
    ''' </summary>
    Private Function Check_Changes() As Boolean
        If FormReadonly Then
            Return True
        End If

        If HasChanges Then
            Select Case MsgBox("Daten wurden verändert. Wollen Sie die Änderungen speichern", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                Case MsgBoxResult.Yes
                    Return True
                Case MsgBoxResult.Cancel
                    Return False
                Case MsgBoxResult.No
                    HasChanges = False
                    Return True
            End Select
        End If
        Return True
    End Function
    ''' <summary>
    ''' Collects every descendant control of the form (key "*") and wires its change event to a
    ''' handler, so that any edit sets HasChanges. CheckedListBox gets its own handler because
    ''' ItemCheck passes ItemCheckEventArgs.
    ''' </summary>
    Private Sub AddChanges(Container As Control)
        Dim ctrl As List(Of Control) = New List(Of Control)
        ' With key "*", the suffix test compares an empty string with an empty substring, so every
        ' control with a non-empty Name matches. Unnamed controls are skipped, but their children
        ' are still searched.
        GetControl(Me, "*", ctrl, False)

        Dim handler As EventHandler = AddressOf ChangesMade
        For Each c As Control In ctrl
            If TypeOf c Is TextBox Then
                Dim txt As TextBox = c
                AddHandler txt.TextChanged, handler
            End If
            If TypeOf c Is MaskedTextBox Then
                Dim msk As MaskedTextBox = c
                AddHandler msk.TextChanged, handler
            End If
            If TypeOf c Is ComboBox Then
                Dim cbo As ComboBox = c
                AddHandler cbo.SelectedValueChanged, handler
            End If
            If TypeOf c Is RichTextBox Then
                Dim rtf As RichTextBox = c
                AddHandler rtf.TextChanged, handler
            End If
            If TypeOf c Is CheckBox Then
                ' cboxNurAktive is left out so that toggling it never marks the form as changed.
                If c.Name <> "cboxNurAktive" Then
                    Dim chk As CheckBox = c
                    AddHandler chk.CheckedChanged, handler
                End If
            End If
            If TypeOf c Is DateTimePicker Then
                Dim dtp As DateTimePicker = c
                AddHandler dtp.ValueChanged, handler
            End If
            If TypeOf c Is CheckedListBox Then
                Dim clb As CheckedListBox = c
                AddHandler clb.ItemCheck, AddressOf ChecketListBoxChange
            End If
        Next
    End Sub
    ''' <summary>
    ''' Besides setting the flag, it blanks a MaskedTextBox that shows 01.01.1900 to the empty mask
    ''' text. Setting Text raises TextChanged again, so the handler runs once more, finds the blank
    ''' text and stops.
    ''' </summary>
    Private Sub ChangesMade(ByVal sender As Object, ByVal e As EventArgs)
        HasChanges = True
        Dim Type As Type = sender.GetType
        If Type.Name = "MaskedTextBox" Then
            Dim msk As MaskedTextBox = sender
            If msk.Text = "01.01.1900" Then
                msk.Text = "  .  .    "
            End If
        End If
    End Sub
    Private Sub ChecketListBoxChange(ByVal sender As Object, ByVal e As ItemCheckEventArgs)
        HasChanges = True
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and adds each child whose lower-cased Name matches Key to
    ''' L. "abc*" matches names that start with abc, "*abc" names that end with it, any other key
    ''' the exact name, and Nothing matches every control. The result is True whenever L is
    ''' non-empty, which includes entries it already held before the call.
    ''' </summary>
    Private Function GetControl(BaseControl As Control, Key As String, ByRef L As List(Of Control), Optional ByVal ReturnAtFirstElement As Boolean = False) As Boolean
        If L Is Nothing Then L = New List(Of Control)
        Dim analysed As Boolean
        Dim wildcard As Boolean = False

        If Not Key Is Nothing Then Key = Key.ToLower

        If BaseControl.HasChildren Then
            For Each ct As Control In BaseControl.Controls

                analysed = False
                If Key Is Nothing Then
                    analysed = True
                Else
                    ' Names shorter than the key can never match, yet their children are still
                    ' searched at the recursive call below.
                    If ct.Name.Length >= Key.Length Then

                        Key = Key.ToLower
                        If Key.StartsWith("*") Then
                            ' Example: key "*box" against "lblBox" compares "box" with
                            ' "lblbox".Substring(3, 3) = "box", so the control is added.
                            If Key.Substring(1) = ct.Name.ToLower.Substring(ct.Name.Length - (Key.Length - 1), (Key.Length - 1)) Then
                                analysed = True
                            End If
                        ElseIf Key.EndsWith("*") Then
                            ' Example: key "txt*" against "txtName" compares "txt" with
                            ' "txtname".Substring(0, 3), so the control is added.
                            If Key.Substring(0, Key.Length - 1) = ct.Name.ToLower.Substring(0, Key.Length - 1) Then
                                analysed = True
                            End If
                        Else
                            If Key = ct.Name.ToLower Then analysed = True
                        End If

                    End If
                End If

                If analysed Then
                    L.Add(ct)
                    ' Once a match is found, recursion stops for it and for every later sibling,
                    ' but those siblings are still tested and added at this level. Recursive calls
                    ' always use the default False.
                    If ReturnAtFirstElement Then wildcard = True
                End If

                If Not wildcard Then GetControl(ct, Key, L)

            Next
        End If
        If (L.Count - 1) > -1 Then Return True Else Return False
    End Function
    ''' <summary>
    ''' Loads the patient's active rows, ordered by status and then by newest start date, and
    ''' rebuilds the tree from fixed group nodes. "Behandlungen" (-1) holds Offen -11, Abgeschlossen
    ''' -12 and Fakturiert -13; "Kostenvoranschlag" (-2) holds Offen -22 and Abgeschlossen -23.
    ''' Group Tags are negative so that they can never collide with a record number.
    ''' </summary>
    Public Sub Get_Behandlungen()
        DB.Get_Tabledata("Behandlu", " where aktiv=1 and nrpatient=" & PatientNr.ToString & " order by status, behandlungsbeginn desc", "", "", False, Nothing)
        treebehandlungen.Nodes.Clear()
        Dim oNodeBehandlung As New DevComponents.AdvTree.Node
        Dim oNodeBehandlungOffen As New DevComponents.AdvTree.Node
        Dim oNodeBehandlungAbgeschlossen As New DevComponents.AdvTree.Node
        Dim oNodeBehandlungFakturiert As New DevComponents.AdvTree.Node
        Dim oNodeKostenvoranschlag As New DevComponents.AdvTree.Node
        Dim oNodeKostenOffen As New DevComponents.AdvTree.Node
        Dim oNodeKostenAbgeschlossen As New DevComponents.AdvTree.Node

        oNodeBehandlung.Text = "Behandlungen"
        oNodeBehandlung.Tag = -1
        oNodeBehandlung.ImageIndex = 0

        oNodeBehandlungOffen.Text = "Offen"
        oNodeBehandlungOffen.Tag = -11
        oNodeBehandlungOffen.ImageIndex = 0

        oNodeBehandlungAbgeschlossen.Text = "Abgeschlossen"
        oNodeBehandlungAbgeschlossen.Tag = -12
        oNodeBehandlungAbgeschlossen.ImageIndex = 0

        oNodeBehandlungFakturiert.Text = "Fakturiert"
        oNodeBehandlungFakturiert.Tag = -13
        oNodeBehandlungFakturiert.ImageIndex = 0

        oNodeBehandlung.Nodes.Add(oNodeBehandlungOffen)
        oNodeBehandlung.Nodes.Add(oNodeBehandlungAbgeschlossen)
        oNodeBehandlung.Nodes.Add(oNodeBehandlungFakturiert)

        oNodeKostenvoranschlag.Text = "Kostenvoranschlag"
        oNodeKostenvoranschlag.Tag = -2
        oNodeKostenvoranschlag.ImageIndex = 1

        oNodeKostenOffen.Text = "Offen"
        oNodeKostenOffen.Tag = -22
        oNodeKostenOffen.ImageIndex = 1

        oNodeKostenAbgeschlossen.Text = "Abgeschlossen"
        oNodeKostenAbgeschlossen.Tag = -23
        oNodeKostenAbgeschlossen.ImageIndex = 1


        treebehandlungen.Nodes.Add(oNodeBehandlung)
        treebehandlungen.Nodes.Add(oNodeKostenvoranschlag)

        oNodeKostenvoranschlag.Nodes.Add(oNodeKostenOffen)
        oNodeKostenvoranschlag.Nodes.Add(oNodeKostenAbgeschlossen)

        ' Takes the number of the first row, meaning the lowest status with the newest start, for
        ' example an open treatment when one exists. It stays 0 when there are no rows, so the
        ' tabs stay hidden and nodeselected is skipped.
        Dim firstBehandlungsnr As Integer = 0
        For Each oRow As DataRow In DB.dsDaten.Tables(0).Rows
            If firstBehandlungsnr = 0 Then firstBehandlungsnr = oRow.Item("nrbehandlung")
            Dim oChildNode As New DevComponents.AdvTree.Node
            oChildNode.Tag = oRow.Item("nrbehandlung")
            Dim dblAmount As Double = oRow.Item("Total")
            ' Caption is the start date, " / " and the total with two decimals in the current
            ' culture, for example 1234.5 shown as 1,234.50 under an English culture.
            oChildNode.Text = oRow.Item("behandlungsbeginn") + " / " + dblAmount.ToString("N2")
            ' Status 1 to 3 go to the treatment groups and 4 to 5 to the estimate groups. A row
            ' with any other status gets no node.
            Select Case oRow.Item("status")
                Case 1
                    oChildNode.ImageIndex = 2
                    oNodeBehandlungOffen.Nodes.Add(oChildNode)
                Case 2
                    oChildNode.ImageIndex = 3
                    oNodeBehandlungAbgeschlossen.Nodes.Add(oChildNode)
                Case 3
                    oChildNode.ImageIndex = 4
                    oNodeBehandlungFakturiert.Nodes.Add(oChildNode)
                Case 4
                    oChildNode.ImageIndex = 2
                    oNodeKostenOffen.Nodes.Add(oChildNode)
                Case 5
                    oChildNode.ImageIndex = 3
                    oNodeKostenAbgeschlossen.Nodes.Add(oChildNode)

            End Select

        Next
        treebehandlungen.ExpandAll()

        ' Tabs are hidden first; nodeselected shows them again only if a record ends up selected.
        enable_disable_tabs(False)
        treebehandlungen.SelectedNode = FindNode(Me.treebehandlungen.Nodes, firstBehandlungsnr, firstBehandlungsnr)
        If firstBehandlungsnr <> 0 Then Call nodeselected()

    End Sub

    Private Sub treebehandlungen_Click(sender As Object, e As EventArgs) Handles treebehandlungen.Click
        Call nodeselected()
    End Sub
    ''' <summary>
    ''' Globals.OnLoad is True while the panels are filled and is reset in Finally even on error. A
    ''' group node hides the tabs, and any exception does the same, including when no node is
    ''' selected.
    ''' </summary>
    Public Sub nodeselected()
        Try

            Try
                ' Lets the detail panel deal with its pending edits before it is loaded with
                ' another record.
                If Behandungdetail1.HasChanges Then Behandungdetail1.Check_Changes()

                Globals.OnLoad = True

                If treebehandlungen.SelectedNode.Tag > 0 Then
                    ' Order matters: the detail panel loads the record first, so that
                    ' Behandlungsstatus and the billing type read from it below belong to the new
                    ' record.
                    Behandungdetail1.Patientnr = PatientNr
                    Behandungdetail1.Behandlungsnr = treebehandlungen.SelectedNode.Tag
                    Me.Leistungen1.Behandlungnr = treebehandlungen.SelectedNode.Tag
                    Leistungen1.Behandlungsstatus = Behandungdetail1.Behandlungsstatus
                    ' True exactly when the detail panel's billing type text is "Dentotar".
                    Leistungen1.Dentotar = Behandungdetail1.cbboxNrAbrechnungstyp.Text = "Dentotar"
                    enable_disable_tabs(True)

                    refresh_tabs()
                Else
                    enable_disable_tabs(False)
                End If
            Catch ex As Exception
                enable_disable_tabs(False)
            End Try
        Finally
            Globals.OnLoad = False
        End Try
    End Sub
    ''' <summary>
    ''' Tabs 0 and 1 and the whole tab control are switched together, so a group node shows no
    ''' panels at all.
    ''' </summary>
    Public Sub enable_disable_tabs(enable As Boolean)
        SuperTabControl1.Tabs.Item(1).Enabled = enable
        SuperTabControl1.Tabs.Item(0).Enabled = enable
        SuperTabControl1.Visible = enable

    End Sub

    Private Sub DDTBehandlungsbeginn_DoubleClick(sender As Object, e As EventArgs)

        ' The sender is used late-bound; a double-click puts the current date and time into the
        ' picker.
        sender.value = Now()

    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        Try
            ' Any exception is swallowed, for example while no record has been loaded yet.
            refresh_tabs()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the point table, point value, practitioner, record number and Dentotar flag from the
    ''' detail panel into Leistungen1 and reloads the services. It must run after the detail panel
    ''' has loaded the record, as it does in nodeselected.
    ''' </summary>
    Public Sub refresh_tabs()
        Leistungen1.TaxPunkte = Behandungdetail1.cbboxNrtaxpunkt.SelectedValue

        Leistungen1.Frankenwert = Behandungdetail1.mtxtTaxpunktwert.Text
        Leistungen1.behandler = Behandungdetail1.cbboxnrbehandler.SelectedValue
        Leistungen1.Behandlungnr = Behandungdetail1.Behandlungsnr
        Leistungen1.Dentotar = Behandungdetail1.cbboxNrAbrechnungstyp.Text = "Dentotar"
        Leistungen1.refresh_leistungen()

    End Sub
    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Ignores events for other patients. The caption is rebuilt from the detail panel's current
    ''' start and total texts, not from the database, and any failure while setting it is ignored.
    ''' </summary>
    Private Sub evh_Behandlung_changed(behandlungsnummer As Integer, patientnr As Integer) Handles evh.Behandlung_changed
        If Me.PatientNr = patientnr Then
            Dim oNode As DevComponents.AdvTree.Node
            oNode = FindNode(Me.treebehandlungen.Nodes, behandlungsnummer, behandlungsnummer)
            Try
                oNode.Text = Behandungdetail1.DDTBehandlungsbeginn.Text & " / " & Behandungdetail1.txtcTotal.Text
            Catch ex As Exception

            End Try

        End If
    End Sub
    ''' <summary>
    ''' Here the patient number comes first, the reverse of Behandlung_changed. The tree is rebuilt
    ''' and the new entry is then selected and loaded.
    ''' </summary>
    Private Sub evh_Behandlung_Inserted(Patientnr As Integer, Behandlungsnummer As Integer) Handles evh.Behandlung_Inserted
        If Me.PatientNr = Patientnr Then
            Me.Get_Behandlungen()
            Me.treebehandlungen.SelectedNode = FindNode(Me.treebehandlungen.Nodes, Behandlungsnummer, Behandlungsnummer)
            nodeselected()
        End If
    End Sub

    ''' <summary>
    ''' Only the record open in the tree is affected: the new point value is passed to Leistungen1
    ''' and recalculated without a reload. Errors, such as no selection, are swallowed.
    ''' </summary>
    Private Sub evh_Taxpunktwert_changed(behandlungsnummer As Integer, patientnr As Integer, taxpunktwert As Double) Handles evh.Taxpunktwert_changed
        Try
            If treebehandlungen.SelectedNode.Tag = behandlungsnummer Then
                Me.Leistungen1.Frankenwert = taxpunktwert
                Me.Leistungen1.Recalc_Leistungen()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Benhandungdetail1_Load(sender As Object, e As EventArgs) Handles Behandungdetail1.Load

    End Sub

    ''' <summary>
    ''' Builds a new record from the template row nrbehandlung=0, whose column values are all copied
    ''' as defaults, and takes billing defaults from the patient's Privat row. Both rows must exist,
    ''' or Rows(0) throws. After saving, the tree is rebuilt and the new entry selected.
    ''' </summary>
    Private Sub tsbtnnewbehandlung_Click(sender As Object, e As EventArgs) Handles tsbtnnewbehandlung.Click
        Dim oProzedurn As New clsDB
        Dim oPrivat As New clsDB
        oPrivat.Get_Tabledata("Privat", "where nrprivat=" & Me.PatientNr.ToString, "", "", False, Nothing)


        ' The key is reserved before the template is read, so it can be written into the new row.
        Dim lngNR As Integer = oProzedurn.Get_DBKey("Behandlung")
        oProzedurn.Get_Tabledata("Behandlu", " where nrbehandlung=0", "", "", False, Nothing)

        Dim oRow As DataRow = oProzedurn.dsDaten.Tables(0).NewRow

        For Each oColumn As DataColumn In oProzedurn.dsDaten.Tables(0).Columns
            oRow(oColumn) = oProzedurn.dsDaten.Tables(0).Rows(0).Item(oColumn)
        Next
        oRow("nrbehandlung") = lngNR
        oRow("nrpatient") = Me.PatientNr
        oRow("nrbehandler") = 1
        oRow("nrrgtyp") = oPrivat.dsDaten.Tables(0).Rows(0).Item("nrrgtyp")
        oRow("rabatt") = oPrivat.dsDaten.Tables(0).Rows(0).Item("rabatt")
        ' The target column nrestyp is filled from the Privat column estyp.
        oRow("nrestyp") = oPrivat.dsDaten.Tables(0).Rows(0).Item("estyp")
        oRow("behandlungsbeginn") = Now()
        ' New entries start with nrbehandler 1 as open treatments (status 1), or as open estimates
        ' (status 4) from the context entry "Neuer Kostenvoranschlag".
        oRow("status") = If(sender Is NeueBehandlungToolStripMenuItem1 AndAlso NeueBehandlungToolStripMenuItem1.Text = "Neuer Kostenvoranschlag", 4, 1)
        oRow("statusdatum") = Now()
        oRow("erstellt_am") = Now()
        oRow("mutiert_am") = Now()
        oRow("mutierer") = ActUser
        oRow("aktiv") = True
        oProzedurn.dsDaten.Tables(0).Rows.Add(oRow)
        oProzedurn.Update_Data()
        oPrivat.Dispose()
        oProzedurn.Dispose()
        get_Behandlungen()

        Try
            Me.treebehandlungen.SelectedNode = FindNode(Me.treebehandlungen.Nodes, lngNR, lngNR)
            nodeselected()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Deletion is soft: aktiv is set to 0, so the aktiv=1 filter in Get_Behandlungen drops the
    ''' row. After the rebuild, the first remaining entry is selected.
    ''' </summary>
    Private Sub tsbtndeletebehandlung_Click(sender As Object, e As EventArgs) Handles tsbtndeletebehandlung.Click
        ' Only an entry node (Tag > 0) can be deleted.
        If treebehandlungen.SelectedNode Is Nothing OrElse treebehandlungen.SelectedNode.Tag <= 0 Then Return
        Select Case MsgBox("Datensatz wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Behandlung löschen")
            Case MsgBoxResult.Yes
                Dim oBehandlung As New clsDB
                oBehandlung.Get_Tabledata("Behandlu", "where nrbehandlung=" & treebehandlungen.SelectedNode.Tag.ToString, "", "", False, Nothing)
                oBehandlung.dsDaten.Tables(0).Rows(0)("aktiv") = 0
                oBehandlung.dsDaten.Tables(0).Rows(0)("mutiert_am") = Now()
                oBehandlung.dsDaten.Tables(0).Rows(0)("mutierer") = ActUser
                oBehandlung.Update_Data()
                oBehandlung.Dispose()
                get_Behandlungen()
            Case Else
                Return
        End Select
    End Sub

    Private Sub BehandlungAbschliessenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BehandlungAbschliessenToolStripMenuItem.Click

    End Sub

    Private Sub NeueBehandlungToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NeueBehandlungToolStripMenuItem1.Click
        ' The menu item is passed as sender, so the new-entry handler can tell from its text
        ' whether to create an estimate.
        tsbtnnewbehandlung_Click(sender, e)
    End Sub

    Private Sub BehandlungLöschenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BehandlungLöschenToolStripMenuItem1.Click
        tsbtndeletebehandlung_Click(sender, e)
    End Sub

    Private Sub BehandlungabschliessenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BehandlungabschliessenToolStripMenuItem1.Click
        ' Only an entry node (Tag > 0) can be closed. Pending edits in the detail panel are saved
        ' before the status change.
        If treebehandlungen.SelectedNode Is Nothing OrElse treebehandlungen.SelectedNode.Tag <= 0 Then Exit Sub
        Behandungdetail1.Save_Data()
        Dim oBehandlung As New clsDB
        ' The number is saved first because Get_Behandlungen clears the tree and replaces the
        ' selected node; reselecting it shows the entry under its new group.
        Dim behandlungsnr As Integer = treebehandlungen.SelectedNode.Tag
        oBehandlung.Get_Tabledata("Behandlu", "where nrbehandlung=" & treebehandlungen.SelectedNode.Tag.ToString, "", "", False, Nothing)
        ' An open estimate (status 4) becomes a closed estimate (5), a treatment a closed one (2).
        oBehandlung.dsDaten.Tables(0).Rows(0)("Status") = If(oBehandlung.dsDaten.Tables(0).Rows(0)("Status") = 4, 5, 2)
        oBehandlung.dsDaten.Tables(0).Rows(0)("mutiert_am") = Now()
        oBehandlung.dsDaten.Tables(0).Rows(0)("mutierer") = ActUser
        oBehandlung.Update_Data()
        oBehandlung.Dispose()
        get_Behandlungen()

        treebehandlungen.SelectedNode = FindNode(Me.treebehandlungen.Nodes, behandlungsnr, behandlungsnr)
        nodeselected()
    End Sub

    Private Sub tsbtndelete_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tsbtndelete.ItemClicked

    End Sub
    ''' <summary>
    ''' The parent Tag of the selected entry decides which items are enabled and what they say.
    ''' Example: an entry under open estimates has parent -22, so closing is enabled, resetting is
    ''' disabled, and the estimate texts are shown with reset hidden. A top-level node has no
    ''' parent, which throws and disables the menu.
    ''' </summary>
    Private Sub ctxmenubehandlung_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxmenubehandlung.Opening
        Try
            Dim parentTag As Integer = treebehandlungen.SelectedNode.Parent.Tag
            ctxmenubehandlung.Enabled = True
            Select Case parentTag
                Case -11, -22
                    BehandlungZurücksetzenToolStripMenuItem.Enabled = False
                    BehandlungabschliessenToolStripMenuItem1.Enabled = True
                Case -12
                    BehandlungZurücksetzenToolStripMenuItem.Enabled = True
                    BehandlungabschliessenToolStripMenuItem1.Enabled = False
                Case -13, -23
                    BehandlungZurücksetzenToolStripMenuItem.Enabled = True
                    BehandlungabschliessenToolStripMenuItem1.Enabled = False
            End Select
            ' Treatment groups (-11 to -13) are above -20 and estimate groups (-22, -23) are below
            ' it. Sub-group nodes such as "Offen" have parent -1 or -2, match no case in the first
            ' Select and keep their previous enabled states.
            Select Case parentTag
                Case Is > -20
                    BehandlungabschliessenToolStripMenuItem1.Text = "Behandlung abschliessen"
                    NeueBehandlungToolStripMenuItem1.Text = "Neue Behandlung"
                    BehandlungZurücksetzenToolStripMenuItem.Text = "Behandlung zurücksetzen"
                    BehandlungZurücksetzenToolStripMenuItem.Visible = True
                    BehandlungLöschenToolStripMenuItem1.Text = "Behandlung löschen"


                Case Is < -20
                    BehandlungabschliessenToolStripMenuItem1.Text = "Kostenvoranschlag abschliessen"
                    NeueBehandlungToolStripMenuItem1.Text = "Neuer Kostenvoranschlag"
                    BehandlungZurücksetzenToolStripMenuItem.Text = "Kostenvoranschlag zurücksetzen"
                    BehandlungZurücksetzenToolStripMenuItem.Visible = False
                    BehandlungLöschenToolStripMenuItem1.Text = "Kostenvoranschlag löschen"



            End Select


        Catch ex As Exception
            ctxmenubehandlung.Enabled = False
        End Try

    End Sub

End Class
