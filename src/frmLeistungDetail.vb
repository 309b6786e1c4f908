''' <summary>
''' Shows one service (leistung row), its fields bound by control name, and saves it on OK unless
''' IsReadonly.
''' </summary>
Public Class frmLeistungDetail
    ''' <summary>
    ''' Owns the data set holding the single leistung row; Get_Data refills it and Save_Data writes
    ''' back through the same adapter.
    ''' </summary>
    Private DB As New clsDB
    Private m_leistungsnummer As Integer

    Public Property IsReadonly As Boolean

    Public Property Leistungsnummer() As Integer
        Get
            Return m_leistungsnummer
        End Get
        Set(ByVal value As Integer)
            ' Setting the number loads the row right away, so a caller sets it before showing the
            ' form.
            m_leistungsnummer = value
            Get_Data()
        End Set
    End Property

    Private Sub frmLeistungDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each ctrl As Control In Me.Controls
            ' Every control except the cancel button, OK included, is disabled in read-only mode;
            ' the OK handler also checks IsReadonly.
            If ctrl IsNot btnAbbrechen Then ctrl.Enabled = Not IsReadonly
        Next
    End Sub

    Public Sub Get_Data()
        Dim o As Object
        ' With no leistung row of that number, Rows(0) below throws and the exception reaches the
        ' caller.
        DB.Get_Tabledata("leistung", "", "select * from leistung where nrleistung=@nrleistung", Leistungsnummer.ToString, False, Nothing)
        Dim dr As DataRow = DB.dsDaten.Tables(0).Rows(0)
        For Each cl As DataColumn In DB.dsDaten.Tables(0).Columns
            For Each ctrl As Control In Me.Controls
                If UCase(ctrl.Name) = "TXT" & UCase(cl.ColumnName) Then
                    ctrl.Text = dr(cl.ColumnName).ToString
                ElseIf UCase(ctrl.Name) = "CBBOX" & UCase(cl.ColumnName) Then
                    o = ctrl
                    Try
                        o.SelectedValue = dr(cl.ColumnName)
                    Catch
                        o.SelectedValue = -1
                    End Try
                ElseIf UCase(ctrl.Name) = "DT" & UCase(cl.ColumnName) Then
                    Try
                        CType(ctrl, DateTimePicker).Value = dr(cl.ColumnName)
                    Catch
                    End Try
                End If
            Next
        Next
    End Sub

    Public Sub Save_Data()
        Dim o As Object
        ' Writes into the row Get_Data loaded, without rereading it, and Update_Data overwrites
        ' the database row by key.
        Dim dr As DataRow = DB.dsDaten.Tables(0).Rows(0)
        For Each cl As DataColumn In DB.dsDaten.Tables(0).Columns
            For Each ctrl As Control In Me.Controls
                If UCase(ctrl.Name) = "TXT" & UCase(cl.ColumnName) Then
                    dr(cl.ColumnName) = ctrl.Text
                ElseIf UCase(ctrl.Name) = "CBBOX" & UCase(cl.ColumnName) Then
                    o = ctrl
                    Try
                        dr(cl.ColumnName) = o.SelectedValue
                    Catch ex As Exception
                        dr(cl.ColumnName) = 0
                    End Try
                ElseIf UCase(ctrl.Name) = "DT" & UCase(cl.ColumnName) Then
                    ' Unlike the text boxes, a picker always writes a date, so a null date becomes
                    ' whatever date the picker shows.
                    dr(cl.ColumnName) = CType(ctrl, DateTimePicker).Value
                End If
            Next
        Next
        dr("mutiert_am") = Now()
        dr("mutierer") = Globals.ActUser
        DB.Update_Data()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not IsReadonly Then Save_Data()
    End Sub
End Class
