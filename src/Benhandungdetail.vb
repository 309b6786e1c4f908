''' <summary>
''' Edits one treatment record on a form: setting Behandlungsnr fills the pick lists, loads the
''' "behandlu" row into controls matched by name prefix plus column name, and computes the totals.
''' Edits set HasChanges through handlers attached once, and Save_Data reloads the row, copies the
''' editable group boxes back and hands it to db.Update_Data, only for status 1 or 4. Recalc_Totale
''' adds the active services, subtracts prepayments, applies the discount and the instalment
''' surcharge, then fires events through the shared handler. A chain of combo handlers fills the
''' billing type, rate and tax point from internal tables, guarded by OnGetData while loading.
''' </summary>
Public Class Benhandungdetail
    Dim db As New clsDB
    Dim log As New clsLog
    ''' <summary>
    ''' Checked first by Check_Changes; when True, leaving the form never prompts.
    ''' </summary>
    Dim FormReadonly As Boolean = False
    ''' <summary>
    ''' Bound to the shared EVH object so that the Handles evhandler.* methods below receive its
    ''' events and the form can fire events through it.
    ''' </summary>
    Private WithEvents evhandler As Generic_Event_Handler = EVH
    Private m_behandlungsnr As Integer
    ''' <summary>
    ''' True only while Get_Data runs from the Behandlungsnr setter; the combo cascade handlers exit
    ''' early so loaded values are not overwritten by defaults.
    ''' </summary>
    Dim OnGetData As Boolean = False
    ''' <summary>
    ''' Form-level flag, separate from Globals.OnLoad; set only while cbboxrgtext is configured so
    ''' its selection handler leaves txtRechnungsbemerkung alone.
    ''' </summary>
    Dim OnLoad As Boolean = False
    Dim M_behandlungsstatus As Integer
    Dim m_haschanges As Boolean
    Dim m_patientnr As Integer
    ''' <summary>
    ''' Contact-person number from the loaded row; get_ansprechpartner selects it once the contact
    ''' list for the guarantor firm is bound.
    ''' </summary>
    Dim NrAnsprechpartner As Integer = 0

#Region "Properties"
    ''' <summary>
    ''' The setter drives the whole load, so assigning this is how a caller opens a treatment.
    ''' </summary>
    Property Behandlungsnr() As Integer
        Get
            Return m_behandlungsnr
        End Get
        Set(value As Integer)
            m_behandlungsnr = value
            ' For an Integer, Nothing is 0, so assigning 0 stores the number but loads nothing.
            If value <> Nothing Then

                ' Lists come first so the values Get_Data assigns to the combo boxes can be found
                ' in them; the totals come last because they read the loaded fields.
                Get_Stammdaten()
                OnGetData = True
                Get_Data()
                OnGetData = False
                Recalc_Totale()

            End If

        End Set
    End Property
    ''' <summary>
    ''' Status 1 and 4 are the editable states; the setter immediately enables or disables the input
    ''' groups to match.
    ''' </summary>
    Property Behandlungsstatus() As Integer
        Get
            Return M_behandlungsstatus
        End Get
        Set(value As Integer)
            M_behandlungsstatus = value
            Enable_Disable_fields()
        End Set
    End Property

    ''' <summary>
    ''' Set by ChangesMade and ChecketListBoxChange, cleared after a load, a save or a discard in
    ''' Check_Changes.
    ''' </summary>
    Property HasChanges() As Boolean
        Get
            Return m_haschanges
        End Get
        Set(value As Boolean)
            m_haschanges = value
        End Set
    End Property
    ''' <summary>
    ''' Only compared against event arguments here: a PatSaved event for this patient triggers a
    ''' save, and the number is passed on in fired events.
    ''' </summary>
    Property Patientnr() As Integer
        Get
            Return m_patientnr
        End Get
        Set(value As Integer)
            m_patientnr = value
        End Set
    End Property
#End Region

#Region "functions"

#Region "changemangement"
    ''' <summary>
    ''' Asks whether the form may be left. Returns True when nothing changed, after saving (Yes) or
    ''' after discarding (No); Cancel returns False so the caller keeps the form open.
    ''' </summary>
    Public Function Check_Changes() As Boolean
        If FormReadonly Then Return True

        If HasChanges = True Then
            Select Case MsgBox("Daten wurden verändert. Wollen Sie die Änderungen speichern", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
                Case MsgBoxResult.Yes
                    Save_Data()
                    Check_Changes = True

                    Exit Function
                Case MsgBoxResult.Cancel
                    Check_Changes = False

                Case MsgBoxResult.No
                    HasChanges = False
                    Check_Changes = True

            End Select
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Collects every named control through GetControl with the key "*" and wires each editable
    ''' type to ChangesMade; the Container argument is not used for the search.
    ''' </summary>
    Private Sub AddChanges(ByVal Container As Control)

        ' The handlers stay attached to the controls, so they are added on the first call only.
        Static added As Boolean
        If added Then Exit Sub
        added = True
        Dim L As New List(Of Control)
        GetControl(Me, "*", L)
        Dim CHG As EventHandler
        CHG = New EventHandler(AddressOf ChangesMade)

        For Each C As Control In L
            If TypeOf (C) Is TextBox Then
                Dim T As TextBox = CType(C, TextBox)
                AddHandler T.TextChanged, CHG
            End If
            If TypeOf C Is MaskedTextBox Then
                Dim MT As MaskedTextBox = CType(C, MaskedTextBox)
                AddHandler MT.TextChanged, CHG
            End If
            If TypeOf C Is ComboBox Then
                Dim CB As ComboBox = CType(C, ComboBox)
                AddHandler CB.SelectedValueChanged, CHG


            End If

            If TypeOf C Is RichTextBox Then
                Dim RTB As RichTextBox = CType(C, RichTextBox)
                AddHandler RTB.TextChanged, CHG


            End If

            If TypeOf C Is CheckBox Then
                ' This checkbox is left out so toggling it never marks the record as changed.
                If C.Name <> "cboxNurAktive" Then
                    Dim CB As CheckBox = CType(C, CheckBox)
                    AddHandler CB.CheckedChanged, CHG

                End If
            End If
            If TypeOf C Is DateTimePicker Then
                Dim DT As DateTimePicker = CType(C, DateTimePicker)
                AddHandler DT.ValueChanged, CHG


            End If

            If TypeOf C Is DevComponents.Editors.DateTimeAdv.DateTimeInput Then
                Dim DT As DevComponents.Editors.DateTimeAdv.DateTimeInput = CType(C, DevComponents.Editors.DateTimeAdv.DateTimeInput)
                AddHandler DT.ValueChanged, CHG

            End If
            If TypeOf C Is CheckedListBox Then
                Dim L1 As CheckedListBox = CType(C, CheckedListBox)
                ' ItemCheck passes ItemCheckEventArgs, so it needs its own handler instead of the
                ' shared EventHandler.
                AddHandler L1.ItemCheck, AddressOf ChecketListBoxChange
            End If
        Next

    End Sub

    ' this is ued to tell if we need savin this class

    Private Sub ChangesMade(sender As Object, e As EventArgs)
        ' Every wired control lands here, so any edit, including ones made by code after the
        ' handlers are attached, marks the record dirty.
        HasChanges = True
        Dim T As Type
        T = sender.GetType

        If T.Name = "MaskedTextBox" Then
            Dim TB As MaskedTextBox = CType(sender, MaskedTextBox)
            ' A masked field showing 01.01.1900 is switched to the empty mask so it looks blank;
            ' the new text raises TextChanged once more, but it no longer matches, so it stops
            ' there.
            If TB.Text = "01.01.1900" Then
                TB.Text = "  .  .    "
            End If
        End If

    End Sub

    Private Sub ChecketListBoxChange(sender As Object, e As ItemCheckEventArgs)
        HasChanges = True
    End Sub


    ' here we gert all controls from a container as list. Return it as List(of control)

    Private Function GetControl(ByVal BaseControl As Control, ByVal Key As String, ByRef L As List(Of Control), Optional ByVal ReturnAtFirstElement As Boolean = False) As Boolean
        If IsNothing(L) Then
            L = New List(Of Control)
        End If
        Dim TC As Control
        Dim aktFound As Boolean = False
        Dim N As Boolean
        If Key IsNot Nothing Then Key = Key.ToLower

        If BaseControl.HasChildren Then
            For Each TC In BaseControl.Controls
                N = False

                If Key Is Nothing Then

                    N = True
                Else
                    ' now we parse our key string...


                    If TC.Name.Length >= Key.Length Then
                        Key = Key.ToLower

                        If Key.StartsWith("*") Then


                            If Key.Substring(1) = TC.Name.ToLower.Substring(TC.Name.Length - (Key.Length - 1), Key.Length - 1) Then
                                N = True

                            End If
                        ElseIf Key.EndsWith("*") Then
                            If Key.Substring(0, Key.Length - 1) = TC.Name.ToLower.Substring(0, Key.Length - 1) Then

                                N = True

                            End If
                        Else
                            If Key = TC.Name.ToLower Then
                                N = True
                            End If

                        End If
                    End If
                End If
                If N Then
                    L.Add(TC)
                    ' Once a match is found at this level, recursion into later siblings stops,
                    ' but siblings at this level are still tested; the flag is not passed to the
                    ' recursive call.
                    If ReturnAtFirstElement Then aktFound = True
                End If
                If aktFound = False Then
                    GetControl(TC, Key, L)

                End If


            Next


        End If

        ' True whenever L holds at least one control, including controls that were already in L
        ' before the call.
        If L.Count - 1 > -1 Then
            Return True
        End If
        Return False


    End Function
    ''' <summary>
    ''' Reads the row whose nrbehandlung equals Behandlungsnr and takes Rows(0), so the record must
    ''' exist.
    ''' </summary>
    Public Sub Get_Data()

        db.Get_Tabledata("behandlu", " where nrbehandlung=" & Behandlungsnr.ToString, "", "", False, Nothing)
        Dim aktRow As DataRow
        aktRow = db.dsDaten.Tables(0).Rows(0)
        ' Goes through the property so the input groups are enabled or disabled for this status
        ' before the fields are filled.
        Behandlungsstatus = CInt(aktRow("status"))
        ' Stored before the controls are filled because selecting the guarantor loads the contact
        ' list, which reads this number.
        NrAnsprechpartner = CInt(aktRow("nrAnsprechpartner"))

        Get_Data_Controls(Me, aktRow)
        ' A DBNull guarantor makes the comparison throw; the error is ignored and the guarantor
        ' list stays as it is.
        Try
            If aktRow("nrgarant") > 0 Then
                Get_Garantdata(CInt(aktRow("nrgarant")))

            End If
        Catch ex As Exception
            Exit Try

        End Try

        ' Wired after filling so the loaded values themselves do not count as edits; on later
        ' loads the handlers already exist, which is why HasChanges is cleared afterwards.
        AddChanges(Me)
        HasChanges = False

    End Sub
    ''' <summary>
    ''' Recurses through containers and hands each leaf control to get_data_for_control; a control
    ''' whose name starts with CBBOX and has exactly one child is also treated as a leaf.
    ''' </summary>
    Public Sub Get_Data_Controls(ICtl As Control, ByRef R As DataRow)
        Dim C1 As Control
        For Each C1 In ICtl.Controls
            If C1.Controls.Count = 0 Or (C1.Controls.Count = 1 And Strings.Left(UCase(C1.Name), 5) = "CBBOX") Then
                get_data_for_control(C1, R)
            Else
                Get_Data_Controls(C1, R)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Matches the control name, in upper case, against prefix plus column name for every column:
    ''' TXT plain text, TXTC amounts formatted N2, MTXT fixed-point, CBBOX selected value, DT and
    ''' DDT date pickers, CHK checkboxes. Example: column "total" fills a control named txtcTotal.
    ''' </summary>
    Public Sub get_data_for_control(ByRef ctl As Control, ByRef R As DataRow)
        Dim C As DataColumn
        For Each C In R.Table.Columns
            Try
                If UCase(ctl.Name) = "TXT" & UCase(C.ColumnName) Then
                    ctl.Text = R(C.ColumnName)
                End If

                If UCase(ctl.Name) = "TXTC" & UCase(C.ColumnName) Then
                    Try
                        Dim d As Double = R(C.ColumnName)
                        ' N2 adds group separators and two decimals, so 1234.5 shows as 1,234.50
                        ' under a culture that uses a comma for grouping; DBNull fails the
                        ' conversion and shows 0.00.
                        ctl.Text = d.ToString("N2")
                    Catch ex As Exception
                        ctl.Text = "0.00"
                    End Try

                End If
                If UCase(ctl.Name) = "MTXT" & UCase(C.ColumnName) Then
                    Dim CtlText As Object = ctl
                    Dim d As Double = R(C.ColumnName)
                    CtlText.Text = d.ToString("F")

                End If

                If UCase(ctl.Name) = "CBBOX" & UCase(C.ColumnName) Then
                    Dim CtlCBBox As Object = ctl
                    Try
                        CtlCBBox.SelectedValue = R(C.ColumnName)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        ' A value that cannot be selected is reported and the selection reset to
                        ' -1.
                        CtlCBBox.selectedvalue = -1

                    End Try
                    Try


                    Catch

                    End Try

                End If
                If UCase(ctl.Name) = "DT" & UCase(C.ColumnName) Then
                    Dim CtlDT As DateTimePicker = CType(ctl, DateTimePicker)

                    Try
                        CtlDT.Value = R(C.ColumnName)

                    Catch ex As Exception
                        CtlDT.Value = Nothing
                    End Try
                End If
                If UCase(ctl.Name) = "DDT" & UCase(C.ColumnName) Then
                    Dim CtlDDT As DevComponents.Editors.DateTimeAdv.DateTimeInput = CType(ctl, DevComponents.Editors.DateTimeAdv.DateTimeInput)

                    Try
                        CtlDDT.Value = R(C.ColumnName)

                    Catch ex As Exception
                        CtlDDT.Value = Nothing
                    End Try
                End If
                If UCase(ctl.Name) = "CHK" & UCase(C.ColumnName) Then
                    Dim CtlCHK As CheckBox = CType(ctl, CheckBox)

                    Try
                        CtlCHK.Checked = R(C.ColumnName)

                    Catch ex As Exception
                        CtlCHK.Checked = False
                    End Try
                End If
            Catch ex As Exception
                ' Any other conversion failure for this column is reported with the control name,
                ' and the loop continues with the next column.
                MsgBox(ex.Message & " / " & ctl.Name & " / " + R(C.ColumnName))


            End Try
        Next


    End Sub
    ''' <summary>
    ''' Numbers above 49999 are looked up in the firm table, lower numbers in the private-person
    ''' table; for example 50000 loads a firm and 49999 a person.
    ''' </summary>
    Public Sub Get_Garantdata(Key As Integer)
        Dim T As New DataTable

        If Key > 49999 Then
            db.Get_Tabledata("Firma", "", "Select nrfirma,name1+', '+ort as Name1 from firma where aktiv=1 and nrfirma=" & Key.ToString & " order by name1", "", False, Nothing)
        Else
            db.Get_Tabledata("Privat", "", "Select nrprivat,name+' '+vorname+', '+plz+' '+ort as Name1 from privat where nrprivat=" & Key.ToString & " and aktiv=1 and garant=1 order by name, vorname", "", False, Nothing)
        End If


        ' The data source is cleared before rebinding, and the list is bound to a copy of the
        ' result table so it does not share the table held in db.dsDaten.
        cbboxNrGarant.DataSource = Nothing
        T = db.dsDaten.Tables(0).Copy
        cbboxNrGarant.DataSource = T
        If Key > 49999 Then
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrfirma"
        Else
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrprivat"
        End If
        ' Only firms have contact persons, so the contact list is loaded only for keys above
        ' 49999.
        If Key > 49999 Then get_ansprechpartner(Key)

    End Sub
    Public Sub get_ansprechpartner(ByVal key As Integer)
        Try
            Dim T As New DataTable
            db.Get_Tabledata("FAAP", "", "Select nrfirmaap, Name from firmaap where nrfirma=" & key.ToString, "", False, Nothing)
            cbboxNrAnsprechpartner.DataSource = Nothing
            T = db.dsDaten.Tables(0).Copy
            cbboxNrAnsprechpartner.DataSource = T
            cbboxNrAnsprechpartner.Displaymember = "Name"
            cbboxNrAnsprechpartner.Valuemember = "nrfirmaap"
            ' Zero counts as Nothing, so a row without a contact leaves the list unselected.
            If NrAnsprechpartner <> Nothing Then cbboxNrAnsprechpartner.SelectedValue = NrAnsprechpartner


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Skipped while Globals.OnLoad is set and for any status other than 1 or 4, so locked records
    ''' are never written.
    ''' </summary>
    Public Sub Save_Data()
        If Globals.OnLoad = True Then Exit Sub

        If Behandlungsstatus <> 1 And Behandlungsstatus <> 4 Then Exit Sub

        ' Reloads the current row instead of keeping the one from Get_Data, then overwrites its
        ' fields from the controls.
        db.Get_Tabledata("behandlu", " where nrbehandlung=" & Behandlungsnr.ToString, "", "", False, Nothing)
        Dim aktRow As DataRow
        aktRow = db.dsDaten.Tables(0).Rows(0)
        Dim C1 As Control
        For Each C1 In Me.Controls
            ' Only top-level controls whose name starts with GRP are copied back, and
            ' save_controldata reads only their direct children.
            If UCase(C1.Name.Substring(0, 3)) = "GRP" Then save_controldata(aktRow, C1)

        Next
        aktRow.Item("Mutiert_am") = Now
        aktRow.Item("mutierer") = ActUser
        ' The total is written separately because TXTC controls are display-only and
        ' save_controldata does not copy them back.
        aktRow.Item("total") = txtcTotal.Text

        db.Update_Data()
        HasChanges = False

    End Sub
    ''' <summary>
    ''' For each column of the loaded table, copies values back from the direct children of one
    ''' group using the same prefix-plus-column naming as loading.
    ''' </summary>
    Public Sub save_controldata(r As DataRow, ictl As Control)
        Dim C As DataColumn
        For Each C In db.dsDaten.Tables(0).Columns

            Dim C1 As Control
            For Each C1 In ictl.Controls
                If UCase(C1.Name) = "TXT" & UCase(C.ColumnName) Then
                    ' The change and creation timestamps are never taken from their text boxes;
                    ' Save_Data sets Mutiert_am itself.
                    If UCase(C1.Name) <> "TXTMUTIERT_AM" And UCase(C1.Name) <> "TXTERSTLLT_AM" Then r(C.ColumnName) = C1.Text
                End If
                If UCase(C1.Name) = "MTXT" & UCase(C.ColumnName) Then
                    r(C.ColumnName) = C1.Text

                End If


                If UCase(C1.Name) = "CBBOX" & UCase(C.ColumnName) Then
                    Dim CtlCBBox As Object = C1

                    Try
                        r(C.ColumnName) = CtlCBBox.selectedvalue
                    Catch ex As Exception
                        ' If the selected value cannot be stored, for example because nothing is
                        ' selected, the column gets 0.
                        r(C.ColumnName) = 0

                    End Try
                End If

                If UCase(C1.Name) = "DT" & UCase(C.ColumnName) Then
                    Dim CtlDt As DateTimePicker = CType(C1, DateTimePicker)
                    r(C.ColumnName) = CtlDt.Value
                End If

                If UCase(C1.Name) = "CHK" & UCase(C.ColumnName) Then
                    Dim CtlCHK As CheckBox = CType(C1, CheckBox)
                    r(C.ColumnName) = CtlCHK.Checked
                End If
                If UCase(C1.Name) = "DDT" & UCase(C.ColumnName) Then
                    Dim CtlDDT As DevComponents.Editors.DateTimeAdv.DateTimeInput = CType(C1, DevComponents.Editors.DateTimeAdv.DateTimeInput)
                    r(C.ColumnName) = CtlDDT.Value
                End If
            Next

        Next

    End Sub

#End Region

    ''' <summary>
    ''' Configures each pick list through its Dataselection, TableAlias, Table, Displaymember and
    ''' Valuemember properties; the aliases RGTYP_BH and AbrTyp_BH are the table names the cascade
    ''' handlers later read from Inttables.
    ''' </summary>
    Public Sub Get_Stammdaten()

        cbboxnrbehandler.Dataselection = db.Get_SQL(2)
        cbboxnrbehandler.TableAlias = "Behandler_BH"
        cbboxnrbehandler.Table = "Behandler"
        cbboxnrbehandler.Displaymember = "Name"
        cbboxnrbehandler.Valuemember = "nrprivat"
        cbboxNRESTyp.Dataselection = "Select * FROM ESTYP WHERE AKTIV=1"
        cbboxNRESTyp.TableAlias = "ESTYP_BH"
        cbboxNRESTyp.Table = "ESTyp"
        cbboxNRESTyp.Displaymember = "estyp"
        cbboxNRESTyp.Valuemember = "nrestyp"

        cbboxNRRGtyp.TableAlias = "RGTYP_BH"
        cbboxNRRGtyp.Table = "RGTyp"
        cbboxNRRGtyp.Displaymember = "bezd"
        cbboxNRRGtyp.Valuemember = "nrrgtyp"

        cbboxNrAbrechnungstyp.TableAlias = "AbrTyp_BH"
        cbboxNrAbrechnungstyp.Table = "Abrtyp"
        cbboxNrAbrechnungstyp.Displaymember = "bezd"
        cbboxNrAbrechnungstyp.Valuemember = "nrabrechnungstyp"

        cbboxNrAnsatz.Table = "Ansatz"
        cbboxNrAnsatz.Displaymember = "Funktionsbezeichnung"
        cbboxNrAnsatz.Valuemember = "NRAnsatz"
        cbboxNrtaxpunkt.Table = "Taxpunkt"
        cbboxNrtaxpunkt.Displaymember = "Bezd"
        cbboxNrtaxpunkt.Valuemember = "nrtaxpunkt"

        OnLoad = True
        cbboxrgtext.Dataselection = db.Get_SQL(21)
        cbboxrgtext.TableAlias = "Rechnungstext"
        cbboxrgtext.Table = "Rechtext"
        cbboxrgtext.Displaymember = "Textd"
        cbboxrgtext.Valuemember = "Nrrechnungstext"
        OnLoad = False

    End Sub
    ''' <summary>
    ''' Totals are computed from the database rather than the form: active prepayments are summed
    ''' and active services read through separate clsDB instances instead of the form's db. Example:
    ''' services 1000 with 300 from SSO numbers 4000 to 4999, prepayments 200, discount 10 %:
    ''' overall discount gives 720, otherwise 800 - 30 = 770; a surcharge of 25 with instalments
    ''' makes 745 or 795.
    ''' </summary>
    Public Sub Recalc_Totale()
        Dim db1 As New clsDB
        Dim v As Double = 0
        db1.Get_Tabledata("Zahlung", "where aktiv=1 And vorauszahlung=1 And nrbehandlung=" & Behandlungsnr.ToString, "", "", False, Nothing)
        Dim R As DataRow
        Dim Ratenzuschlag As Double
        For Each R In db1.dsDaten.Tables(0).Rows
            v += R("Betrag")

        Next
        db1.Dispose()

        Try
            ' The surcharge counts only when the instalment count is a positive number; unreadable
            ' text leaves it at 0.
            If CDbl(txtAnzahlraten.Text) > 0 Then
                Ratenzuschlag = CDbl(mtxtRatenzuschlag.Text)
            Else
                Ratenzuschlag = 0
            End If
        Catch ex As Exception
            Ratenzuschlag = 0

        End Try

        Dim DB3 As New clsDB
        DB3.Get_Tabledata("Leistung", "where nrbehandlung=" & Behandlungsnr.ToString & " And aktiv=1", "", "", False, Nothing)
        Dim R3 As DataRow
        Dim kv_total As Double
        Dim total As Double
        For Each R3 In DB3.dsDaten.Tables(0).Rows
            If R3("aktiv") = True Then
                ' Only services numbered 4000 to 4999 count toward kv_total, the base of the
                ' non-overall discount.
                If R3("sso_Nummer") > 3999 And R3("sso_nummer") < 5000 Then
                    kv_total += R3("total")

                End If
                total += R3("Total")
            End If
        Next
        txtcBehandlungstotal.Text = total.ToString("N2")
        total = 0
        DB3.Dispose()

        ' The sum is read back from the N2 text, so later steps use the value rounded to two
        ' decimals.
        total = total + CDbl(txtcBehandlungstotal.Text)

        txtcRatenzuschlat.Text = Round5(Ratenzuschlag.ToString)

        total = total - v
        txtcVorauszahlungen.Text = Round5(v.ToString)
        Dim Rabatt As Double
        Try
            Rabatt = total
            If chkRabattGesamt.Checked Then
                total = (100 - CDbl(mtxtRabatt.Text)) * total / 100
            Else
                total = Rabatt - (kv_total / 100 * CDbl(mtxtRabatt.Text))
            End If
            ' The discount is shown as a negative amount: before minus after, times -1.
            txtcRabatt.Text = ((Rabatt - total) * -1).ToString
            txtcRabatt.Text = Round5(txtcRabatt.Text)
        Catch ex As Exception
            ' Unreadable discount text makes the whole total 0, before the surcharge is added.
            total = 0
        End Try


        total += Ratenzuschlag
        txtcTotal.Text = Round5(total.ToString)
        ' evh_Totale_Berechnet handles this event and saves the record when the number matches.
        evhandler.Fire_Totale_Berechnet(Behandlungsnr)
        Try
            ' Fired explicitly because txtcTotal raises TextChanged only when its text actually
            ' changes.
            evhandler.Fire_Total_Berechnet(Behandlungsnr, CDbl(txtcTotal.Text))
        Catch
        End Try

    End Sub

#End Region

#Region "handles"

    ' the dnly event handler is called if a data is changed.. 
    Private Sub evh_Leistung_Changed(Behandlungsnummer As Integer, total As Double) Handles evhandler.Leistung_Changed

        ' Shows the pushed total only for this treatment, but recalculates in every case.
        If Behandlungsnr = Behandlungsnummer Then
            txtcBehandlungstotal.Text = total.ToString("N2")
        End If
        Recalc_Totale()


    End Sub

    Private Sub evh_PatSaved(Nr As Integer) Handles evhandler.PatSaved
        If Patientnr = Nr Then

            Save_Data()
        End If

    End Sub
    Private Sub evh_Totale_Berechnet(behandlungsnummer As Integer) Handles evhandler.Totale_Berechnet

        ' Saves only for its own treatment, and not while Globals.OnLoad is set, then tells
        ' listeners which treatment and patient changed.
        If Behandlungsnr = behandlungsnummer Then
            If Globals.OnLoad = True Then Exit Sub
            Save_Data()
            evhandler.Fire_Behandlung_Changed(Behandlungsnr, Patientnr)


        End If

    End Sub
    Private Sub txtcTotal_TextChanged(sender As Object, e As EventArgs) Handles txtcTotal.TextChanged

        Try

            evhandler.Fire_Total_Berechnet(Behandlungsnr, CDbl(txtcTotal.Text))
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Start of the cascade: the chosen invoice type selects its billing type from the RGTYP_BH
    ''' table, and that selection triggers the next handler. Lookup errors are ignored.
    ''' </summary>
    Private Sub cbboxNRRGtyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxNRRGtyp.SelectedValueChanged

        If OnGetData Then Exit Sub
        Try

            Dim DR As DataRow
            For Each DR In Inttables.Inttables.Tables("RGTYP_BH").Rows
                If DR("nrrgtyp") = cbboxNRRGtyp.SelectedValue Then
                    cbboxNrAbrechnungstyp.SelectedValue = DR("nrabrechnungstyp")
                End If

            Next
        Catch

        End Try


    End Sub
    Private Sub cbboxNrAbrechnungstyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxNrAbrechnungstyp.SelectedValueChanged
        If OnGetData Then Exit Sub
        Try
            Dim DR As DataRow
            For Each DR In Inttables.Inttables.Tables("abrtyp_bh").Rows
                If DR("Nrabrechnungstyp") = cbboxNrAbrechnungstyp.SelectedValue Then
                    cbboxNrAnsatz.SelectedValue = DR("nransatz")
                    cbboxNrtaxpunkt.SelectedValue = DR("nrtaxpunkt")
                    ' A fixed tax point value locks the tax point list, and a fixed rate locks the
                    ' tax point value field.
                    If DR("taxpunktwertfix") = True Then
                        cbboxNrtaxpunkt.Enabled = False
                    Else
                        cbboxNrtaxpunkt.Enabled = True
                    End If
                    If DR("ansatzfix") = True Then
                        mtxtTaxpunktwert.Enabled = False
                    Else
                        mtxtTaxpunktwert.Enabled = True
                    End If

                End If

            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cbboxNrAnsatz_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxNrAnsatz.SelectedValueChanged
        If OnGetData Then Exit Sub
        Try
            Dim DR As DataRow
            For Each DR In Inttables.Inttables.Tables("ansatz").Rows
                ' Copies the rate's tax point value into the field and recalculates the totals
                ' right away.
                If DR("nransatz") = cbboxNrAnsatz.SelectedValue Then
                    mtxtTaxpunktwert.Text = DR("taxpunktwert")
                    Recalc_Totale()
                End If

            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tsbtnSave_Click(sender As Object, e As EventArgs) Handles tsbtnSave.Click
        Save_Data()
    End Sub

    ''' <summary>
    ''' The enable argument is replaced by the status check, so only the status decides: 1 and 4
    ''' enable the groups and the save button, anything else disables them.
    ''' </summary>
    Public Sub Enable_Disable_fields(Optional ByVal enable As Boolean = False)
        Select Case Behandlungsstatus
            Case 1, 4
                enable = True
            Case Else
                enable = False
        End Select

        GrpPatient.Enabled = enable
        grpAbrechnung.Enabled = enable
        grpBehandlungsdaten.Enabled = enable
        GrpGaramt.Enabled = enable
        GrpRaten.Enabled = enable
        tsbtnSave.Enabled = enable

    End Sub

    Private Sub txtAnzahlRaten_ValueChanged(sender As Object, e As EventArgs) Handles txtAnzahlraten.TextChanged
        Recalc_Totale()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)
        Dim R As New frmReportView(1, True, "Vorschau Rechung", " where nrbehandlung = " & Behandlungsnr.ToString, Behandlungsnr.ToString)
        R.Show()
        R.Close()
    End Sub

    Private Sub mtxtRatenzuschlag_TextChanged(sender As Object, e As EventArgs) Handles mtxtRatenzuschlag.TextChanged
        Recalc_Totale()
    End Sub

    Private Sub mtxtRabatt_TextChanged(sender As Object, e As EventArgs) Handles mtxtRabatt.TextChanged
        Recalc_Totale()
    End Sub

    Private Sub chkRabattGesamt_CheckedChanged(sender As Object, e As EventArgs) Handles chkRabattGesamt.CheckedChanged
        Recalc_Totale()
    End Sub

    ''' <summary>
    ''' Each radio button is a one-shot filter: it loads a filtered list of active firms into the
    ''' guarantor box, focuses it and unchecks itself; the uncheck raises the event again, but the
    ''' Checked test skips it.
    ''' </summary>
    Private Sub rbversicherung_CheckedChanged(sender As Object, e As EventArgs) Handles rbversicherung.CheckedChanged
        If rbversicherung.Checked = True Then
            Dim T As New DataTable
            db.Get_Tabledata("Firma", "", "Select nrfirma, name1 +', '+ort as Name1 from firma where vs=1 and aktiv=1 order by name1", "", False, Nothing)
            cbboxNrGarant.DataSource = Nothing
            T = db.dsDaten.Tables(0).Copy
            cbboxNrGarant.DataSource = T
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrfirma"
            cbboxNrGarant.Focus()
            rbversicherung.Checked = False
        End If
    End Sub

    Private Sub rbfs_CheckedChanged(sender As Object, e As EventArgs) Handles rbfs.CheckedChanged
        If rbfs.Checked = True Then
            Dim T As New DataTable
            db.Get_Tabledata("Firma", "", "Select nrfirma,name1+', '+ort as Name1 from firma where fs=1 and aktiv=1 order by name1", "", False, Nothing)
            cbboxNrGarant.DataSource = Nothing
            T = db.dsDaten.Tables(0).Copy
            cbboxNrGarant.DataSource = T
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrfirma"
            cbboxNrGarant.Focus()
            rbfs.Checked = False
        End If
    End Sub

    Private Sub rbiv_CheckedChanged(sender As Object, e As EventArgs) Handles rbiv.CheckedChanged
        If rbiv.Checked = True Then
            Dim T As New DataTable
            db.Get_Tabledata("Firma", "", "Select nrfirma,name1+', '+ort as Name1 from firma where iv=1 and aktiv=1 order by name1", "", False, Nothing)
            cbboxNrGarant.DataSource = Nothing
            T = db.dsDaten.Tables(0).Copy
            cbboxNrGarant.DataSource = T
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrfirma"
            cbboxNrGarant.Focus()
            rbiv.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' With no Checked test, this runs for the check and again for the uncheck it performs itself.
    ''' </summary>
    Private Sub rbdiverseFirmen_CheckedChanged(sender As Object, e As EventArgs) Handles rbdiverseFirmen.CheckedChanged
        Dim T As New DataTable
        db.Get_Tabledata("Firma", "", "Select nrfirma,name1+', '+ort as Name1 from firma where aktiv=1 order by name1", "", False, Nothing)
        cbboxNrGarant.DataSource = Nothing
        T = db.dsDaten.Tables(0).Copy
        cbboxNrGarant.DataSource = T
        cbboxNrGarant.Displaymember = "name1"
        cbboxNrGarant.Valuemember = "nrfirma"
        cbboxNrGarant.Focus()
        rbdiverseFirmen.Checked = False

    End Sub

    Private Sub rbkk_CheckedChanged(sender As Object, e As EventArgs) Handles rbkk.CheckedChanged
        If rbkk.Checked Then
            Dim T As New DataTable
            db.Get_Tabledata("Firma", "", "Select nrfirma,name1+', '+ort as Name1 from firma where kk=1 and aktiv=1 order by name1", "", False, Nothing)
            cbboxNrGarant.DataSource = Nothing
            T = db.dsDaten.Tables(0).Copy
            cbboxNrGarant.DataSource = T
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrfirma"
            cbboxNrGarant.Focus()
            rbkk.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' Lists private persons marked as guarantors, bound on nrprivat instead of nrfirma.
    ''' </summary>
    Private Sub rbPrivatPersonen_CheckedChanged(sender As Object, e As EventArgs) Handles rbPrivatPersonen.CheckedChanged
        If rbPrivatPersonen.Checked Then
            Dim T As New DataTable
            db.Get_Tabledata("Privat", "", "Select nrprivat,name+' '+vorname+', '+plz+' '+ort as Name1 from privat where aktiv=1 and garant=1 order by name, vorname", "", False, Nothing)
            cbboxNrGarant.DataSource = Nothing
            T = db.dsDaten.Tables(0).Copy
            cbboxNrGarant.DataSource = T
            cbboxNrGarant.Displaymember = "name1"
            cbboxNrGarant.Valuemember = "nrprivat"
            cbboxNrGarant.Focus()
            rbPrivatPersonen.Checked = False

        End If
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub cbboxNrGarant_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxNrGarant.SelectedIndexChanged
        Try
            ' Reloads contact persons for every new guarantor; a selection that cannot be
            ' converted to an integer is ignored.
            get_ansprechpartner(CInt(cbboxNrGarant.SelectedValue))

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the field, not on each keystroke. The first save stores the current
    ''' fields, the services are recalculated with the new value, listeners are told, and the record
    ''' is saved and totalled again.
    ''' </summary>
    Private Sub mtxtTaxpunktwert_TextChanged(sender As Object, e As EventArgs) Handles mtxtTaxpunktwert.Leave

        If Behandlungsstatus <> 1 And Behandlungsstatus <> 4 Then Exit Sub

        Save_Data()
        db.Recalc_Leistungen(Behandlungsnr, CDbl(mtxtTaxpunktwert.Text))
        evhandler.Fire_Taxpunktwert_changed(Behandlungsnr, Patientnr, CDbl(mtxtTaxpunktwert.Text))
        Save_Data()
        Recalc_Totale()


    End Sub

    ''' <summary>
    ''' Same sequence as mtxtTaxpunktwert. It is skipped during Get_Data and outside the editable
    ''' statuses.
    ''' </summary>
    Private Sub cbboxNrAnsatz_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cbboxNrAnsatz.SelectedIndexChanged
        ' Same as leaving the tax point field, but no Taxpunktwert event is fired.
        If OnGetData Then Exit Sub
        If Behandlungsstatus <> 1 And Behandlungsstatus <> 4 Then Exit Sub

        Save_Data()
        db.Recalc_Leistungen(Behandlungsnr, CDbl(mtxtTaxpunktwert.Text))

        Save_Data()
        Recalc_Totale()
    End Sub

    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripDropDownButton1_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton1.Click
        ' Uses the selected ESTyp as the report number; the report form is shown, hidden, printed
        ' with both flags False and closed.
        Dim r As New frmReportView(CInt(cbboxNRESTyp.SelectedValue), True, "Vorschau Rechung", " where nrbehandlung = " & Behandlungsnr.ToString, Behandlungsnr.ToString)
        r.Show()
        r.Visible = False
        r.Print_Rechnung(False, False, 0)
        r.Close()
    End Sub

    Private Sub DesignRechnungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesignRechnungToolStripMenuItem.Click
        Dim r As New frmReportView(CInt(cbboxNRESTyp.SelectedValue), True, "Vorschau Rechung", " where nrbehandlung = " & Behandlungsnr.ToString, Behandlungsnr.ToString)
        r.Show()
        ' Same report as printing, but called with the second flag True and left visible until it
        ' is closed.
        r.Print_Rechnung(False, True, 0)
        r.Close()
    End Sub

    Private Sub VorschaRechnungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorschaRechnungToolStripMenuItem.Click
        ' Uses report number 1 instead of the selected ESTyp, and the form stays open after
        ' Print_Rechnung.
        Dim R As New frmReportView(1, False, "Vorschau Rechung", " where nrbehandlung = " & Behandlungsnr.ToString, Behandlungsnr.ToString)
        R.Show()
        R.Print_Rechnung(True, False, 0)

    End Sub

    Private Sub cbboxnrbehandler_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxnrbehandler.SelectedIndexChanged


    End Sub

    Private Sub cbboxrgtext_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxrgtext.SelectedIndexChanged
        ' Copies the chosen standard text into the invoice remark, except while Get_Stammdaten
        ' configures the list.
        If OnLoad Then Exit Sub
        txtRechnungsbemerkung.Text = cbboxrgtext.Text
    End Sub

    Private Sub btnAbschliessen_Click(sender As Object, e As EventArgs) Handles btnAbschliessen.Click
        Select Case MsgBox("Behandlung abschliessen?")
            Case MsgBoxResult.Ok

            Case MsgBoxResult.Cancel

        End Select

    End Sub

    Private Sub btnZuruecksetzen_Click(sender As Object, e As EventArgs) Handles btnZuruecksetzen.Click
    End Sub
#End Region

End Class
