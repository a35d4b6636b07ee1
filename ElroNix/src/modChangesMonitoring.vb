''' <summary>
''' Keeps two flags per form, changed and monitoring-active, in hashtables keyed by the form.
''' subChangesInit uses Add, so a second call for the same form throws until subChangesDelete
''' removes its entries. Reading a form that was never initialised yields False.
''' </summary>
Module modChangesMonitoring
    Public htChanges As New Hashtable
    Public htChangesMonitoring As New Hashtable  'Flag ob gerade monitoring durchgeführt wird
    Public Sub subChangesInit(ctrl As Form)
        htChangesMonitoring.Add(ctrl, False)
        htChanges.Add(ctrl, False)
    End Sub
    Public Sub subChangesSet(ctrl As Form)
        htChanges(ctrl) = True
    End Sub
    Public Sub subChangesDelete(ctrl As Form)
        htChangesMonitoring.Remove(ctrl)
        htChanges.Remove(ctrl)
    End Sub
    Public Sub subChangesMonitoringOn(ctrl As Form)
        htChangesMonitoring(ctrl) = True
    End Sub
    Public Sub subChangesMonitoringOff(ctrl As Form)
        htChangesMonitoring(ctrl) = False
    End Sub
    Public Function fctChangesMonitoringGet(ctrl As Form) As Boolean
        Return htChangesMonitoring(ctrl)
    End Function

    Public Function fctHasChanges(ctrl As Form) As Boolean
        Return htChanges(ctrl)
    End Function
End Module
