Partial Public Class frm_OnePG_CST

    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Records which outlet the form works on and the map it belongs to.
    ''' </summary>
    Public Sub iniID(ID As Integer, mymap As GMap.NET.WindowsForms.GMapControl)
        myOutlID = ID
        ' GMapControl is a class, so this keeps a reference to the caller's live map, not a copy.
        ' Changes made through _myMAPA appear on that map.
        _myMAPA = mymap
    End Sub
    ''' <summary>
    ''' Both coordinates default to 0, so a call with only the flag records latitude 0, longitude 0.
    ''' They are overwritten even when iSNEWBUILD is False.
    ''' </summary>
    Public Sub set_is_NBuild(iSNEWBUILD As Boolean, Optional ByVal laty As Double = 0, Optional ByVal LONX As Double = 0)
        '' si es nuevo edificio en que coordenadas se hace ... estas vienen de el punto puesto en el mapa
        IS_NB = iSNEWBUILD
        ' Latitude and longitude are kept as given, with no range check. Callers must pass degrees
        ' in the map's order: latitude first, then longitude.
        mylat = laty
        mylon = LONX

        ' Both menu buttons are made visible whatever the flag is. This method never hides them,
        ' so a later call with False leaves them showing.
        Save.Visible = True ''desde el menu
        Create_Alter_Tac.Visible = True ''desde el menu
    End Sub
    ''' <summary>
    ''' Puts the form into tactic-editing mode for the given tactic.
    ''' </summary>
    Public Sub set_is_a_Tactic(ByVal tactic_id As Integer)
        ' The flag is only ever set to True here, so calling this again just replaces the tactic
        ' id and the form stays in tactic mode.
        IS_THIS_A_TACTIC = True

        myTacticID = tactic_id
    End Sub

End Class
