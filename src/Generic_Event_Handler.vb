''' <summary>
''' The events that the patient window and its tabs send each other, shared through Globals.EVH.
''' </summary>
Public Class Generic_Event_Handler
    ''' <summary>
    ''' Handlers subscribe through WithEvents on Globals.EVH; PatientAbrechnung, for one, saves its
    ''' billing row when the number raised here equals its PatientNr.
    ''' </summary>
    Public Event PatSaved(ByVal Nr As Integer)
    Public Event PatName_Changed(ByVal name As String, ByVal nr As Integer)
    ''' <summary>
    ''' Behandlung_changed takes the treatment number first, whereas Behandlung_Inserted below takes
    ''' the patient number first; callers must keep to each event's order.
    ''' </summary>
    Public Event Behandlung_changed(ByVal behandlungsnummer As Integer, ByVal patientnr As Integer)
    Public Event Behandlung_Inserted(ByVal Patientnr As Integer, ByVal Behandlungsnummer As Integer)
    Public Event Taxpunktwert_changed(ByVal behandlungsnummer As Integer, ByVal patientnr As Integer, ByVal taxpunktwert As Double)
    Public Event Leistung_Changed(ByVal Behandlungsnummer As Integer, ByVal total As Double)
    ''' <summary>
    ''' Totale_Berechnet carries only the treatment number, while Total_Berechnet also carries the
    ''' computed total.
    ''' </summary>
    Public Event Totale_Berechnet(ByVal behandlungsnummer As Integer)
    Public Event Total_Berechnet(ByVal behandlungsnummer As Integer, ByVal Total As Double)

    ''' <summary>
    ''' Each Fire_ method raises its event synchronously: every handler runs on the caller's thread
    ''' before the call returns, and with no subscriber nothing happens.
    ''' </summary>
    Public Sub Fire_PatSaved(ByVal Nr As Integer)
        RaiseEvent PatSaved(Nr)
    End Sub

    Public Sub Fire_PatName_Changed(ByVal name As String, ByVal nr As Integer)
        RaiseEvent PatName_Changed(name, nr)
    End Sub

    Public Sub Fire_Behandlung_Changed(ByVal behandlungsnummer As Integer, ByVal patientnr As Integer)
        RaiseEvent Behandlung_changed(behandlungsnummer, patientnr)
    End Sub

    Public Sub Fire_Behandlung_Inserted(ByVal Patientnr As Integer, ByVal Behandlungsnummer As Integer)
        RaiseEvent Behandlung_Inserted(Patientnr, Behandlungsnummer)
    End Sub

    Public Sub Fire_Taxpunktwert_changed(ByVal behandlungsnummer As Integer, ByVal patientnr As Integer, ByVal taxpunktwert As Double)
        RaiseEvent Taxpunktwert_changed(behandlungsnummer, patientnr, taxpunktwert)
    End Sub

    Public Sub Fire_Leistung_Changed(ByVal Behandlungsnummer As Integer, ByVal total As Double)
        RaiseEvent Leistung_Changed(Behandlungsnummer, total)
    End Sub

    Public Sub Fire_Totale_Berechnet(ByVal behandlungsnummer As Integer)
        RaiseEvent Totale_Berechnet(behandlungsnummer)
    End Sub

    Public Sub Fire_Total_Berechnet(ByVal behandlungsnummer As Integer, ByVal Total As Double)
        RaiseEvent Total_Berechnet(behandlungsnummer, Total)
    End Sub
End Class
