Namespace Global.SystemHelper

    ''' <summary>
    ''' Values of BuchungsBasisIdent (PreisbasisIdent): 1 net, 2 gross.
    ''' </summary>
    Friend Enum enumBuchungsbasis
        cBrutto = 2
    End Enum

End Namespace
