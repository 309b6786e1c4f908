''' <summary>
''' Keeps one current patient number and pushes it into each embedded tab control, so the user can
''' move between patient records with first/last/next/previous buttons, a search box or a new-record
''' button. Every navigation path and closing first calls detail_has_changes, which asks about
''' unsaved edits and returns False only when the user cancels. The new number then comes from a
''' clsDB query and is assigned to PatientNr. Saving raises PatSaved on the shared event handler,
''' and the PatSaved and PatName_Changed handlers update the window title.
''' </summary>
Public Class Patient
    ''' <summary>
    ''' Backing field for PatientNr; next and previous pass it straight to their queries.
    ''' </summary>
    Dim m_nrpatient As Integer
    ''' <summary>
    ''' The shared Globals.EVH instance, declared WithEvents so this form can both raise PatSaved
    ''' and handle its events.
    ''' </summary>
    Private WithEvents evh As Generic_Event_Handler = Globals.EVH

    Public Property PatientNr As Integer
        Get
            Return m_nrpatient
        End Get
        Set(ByVal value As Integer)
            ' OnLoad stays True while the number is pushed into the tabs. The history tab gets the
            ' number here only while it is shown, otherwise when its tab is selected.
            Globals.OnLoad = True
            m_nrpatient = value
            PatientDetails1.PatientNr = value
            PatientAbrechnung1.PatientNr = value
            Behandlung1.PatientNr = value
            Finanzen1.Patientnr = value
            If SuperTabControl1.SelectedTab.Name = "Krankengeschichte" Then Krankengeschichte1.Patientnr = PatientNr

            Globals.OnLoad = False

        End Set
    End Property

    Private Sub SchliessenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub Patient_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a Cancel answer keeps the form open; No and Yes both let it close.
        If detail_has_changes() = False Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the caller may go on, either with nothing changed, changes discarded (No)
    ''' or saved first (Yes).
    ''' </summary>
    Public Function detail_has_changes()
        'Wird aufgerufen, um abzufragen ob Detail Daten verändert wurden wenn Patient aufgerufen wird.
        Dim änderungen As Boolean
        änderungen = False
        If PatientDetails1.HasChanges Then änderungen = True
        If PatientAbrechnung1.HasChanges Then änderungen = True

        If änderungen Then
            Select Case MsgBox("Daten wurden verändert. Änderungen speichern?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Nothing)
                Case MsgBoxResult.Cancel
                    Return False
                Case MsgBoxResult.No
                    Return True
                Case MsgBoxResult.Yes
                    ' save_data writes nothing itself; it only raises PatSaved.
                    save_data()
                    Return True
            End Select
        Else
            Return True
        End If
    End Function

    Private Sub Patient_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Shows the first patient at startup by reusing the first-button handler, change check
        ' included.
        tsbtnfirst_Click(sender, e)
    End Sub

    Private Sub ToolStripButton6_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnSave.Click
        save_data()
    End Sub

    Private Sub tsbtnquit_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnquit.Click
        Me.Close()
    End Sub

    Private Sub tstxtsuche_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tstxtsuche.KeyDown
        If e.KeyCode = Keys.Enter Then
            If detail_has_changes() = False Then Return
            Dim dbService As New clsDB
            Dim nr As Integer
            ' A result of -1 is treated as no match, and the current patient stays loaded.
            nr = dbService.Search("Patient", Me.tstxtsuche.Text)
            If nr <> -1 Then PatientNr = nr
            dbService.Dispose()

        End If
    End Sub

    Private Sub evh_PatName_Changed(name As String, nr As Integer) Handles evh.PatName_Changed
        If nr = PatientNr Then Me.Text = name

    End Sub

    Private Sub BeendenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub save_data()
        ' Passes the current number with the event; this form's own PatSaved handler only
        ' refreshes the title.
        evh.Fire_PatSaved(PatientNr)
    End Sub

    Private Sub evh_PatSaved(ByVal Nr As Integer) Handles evh.PatSaved
        ' The title takes the name from the details tab after any PatSaved event, whatever number
        ' it carries.
        Me.Text = PatientDetails1.Patientname
    End Sub

    Private Sub tsbtnfirst_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnfirst.Click
        If detail_has_changes() = False Then Return
        Dim dbService As New clsDB
        ' Row 0, column 0 of the result is taken as the patient number; unlike next and previous
        ' there is no Catch, so an empty result throws.
        dbService.Get_Tabledata("Patient", "", dbService.Get_SQL(9))
        PatientNr = dbService.dsDaten.Tables(0).Rows(0).Item(0)
        dbService.Dispose()

    End Sub

    Private Sub tsbtnlast_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnlast.Click
        If detail_has_changes() = False Then Return
        Dim dbService As New clsDB
        dbService.Get_Tabledata("Patient", "", dbService.Get_SQL(10))
        PatientNr = dbService.dsDaten.Tables(0).Rows(0).Item(0)
        dbService.Dispose()

    End Sub

    Private Sub tsbtnnext_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnnext.Click
        If detail_has_changes() = False Then Return
        Dim dbService As New clsDB
        Try
            ' The current number is the query parameter; when no row comes back, reading Rows(0)
            ' throws and the Catch runs.
            dbService.Get_Tabledata("Patient", "", dbService.Get_SQL(11), m_nrpatient.ToString)
            PatientNr = dbService.dsDaten.Tables(0).Rows(0).Item(0)
        Catch
            ' Assigning the same number again re-pushes it into all tabs, so the shown patient
            ' does not change.
            PatientNr = PatientNr
        End Try

        dbService.Dispose()
    End Sub

    Private Sub tsbtprev_Click(sender As System.Object, e As System.EventArgs) Handles tsbtprev.Click
        If detail_has_changes() = False Then Return
        Dim dbService As New clsDB
        Try
            ' Mirror of next, using query 12.
            dbService.Get_Tabledata("Patient", "", dbService.Get_SQL(12), m_nrpatient.ToString)
            PatientNr = dbService.dsDaten.Tables(0).Rows(0).Item(0)
        Catch
            PatientNr = PatientNr
        End Try
        dbService.Dispose()


    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnnew.Click
        If detail_has_changes() = False Then Return
        Dim DBService As New clsDB
        Dim newkey As Integer, Owncol As DataColumn
        Dim NewRow As DataRow
        ' The key is fetched before the row is built; the row with nrprivat=0 then serves as a
        ' template whose every column is copied into the new row.
        newkey = DBService.Get_DBKey("Privat")
        DBService.Get_Tabledata("Privat", " where nrprivat=0")
        NewRow = DBService.dsDaten.Tables(0).NewRow
        For Each Owncol In DBService.dsDaten.Tables(0).Columns
            NewRow(Owncol) = DBService.dsDaten.Tables(0).Rows(0).Item(Owncol)
        Next
        ' Column 0 is overwritten with the new key, and the audit and validity fields are set to
        ' now and the current user.
        NewRow.Item(0) = newkey
        NewRow.Item("Erstellt_am") = Now
        NewRow.Item("mutiert_am") = Now
        NewRow.Item("mutierer") = ActUser
        NewRow.Item("aktiv") = True
        NewRow.Item("Gueltigab") = Now
        DBService.dsDaten.Tables(0).Rows.Add(NewRow)
        ' The row is stored before PatientNr is set, so the tabs load a record that already
        ' exists.
        DBService.Update_Data()
        PatientNr = newkey
        DBService.Dispose()
    End Sub


    Private Sub SuperTabControl1_SelectedTabChanged(sender As System.Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' The history tab gets its number only when shown; the finance tab is refreshed each time
        ' it is selected.
        If SuperTabControl1.SelectedTab.Name = "Krankengeschichte" Then Krankengeschichte1.Patientnr = PatientNr
        If SuperTabControl1.SelectedTab.Name = "Finanzen" Then Finanzen1.Refresh_Data()
    End Sub


End Class
