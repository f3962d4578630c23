''' <summary>
''' Für übereinstimmung, wenn PlugIn in Maske eingebunden wird (panVorgang)
''' </summary>
Public Enum EnumAddEdit
    ''' <summary>
    ''' No member is 0, so an unset value matches neither mode.
    ''' </summary>
    Neu = 1
    Bearbeiten = 2
End Enum


Friend Enum EnumStatus
    Default_ = 0
    Ueberfaellig = 1
    Angekommen = 2
    DefaultGelb = 3
    NichtBezahlt = 4
    Reserviert = 5
    Appeared = 6
End Enum

Public Enum EnumReport
    Gesamtuebersicht = 1
    DetailReport = 2
End Enum
