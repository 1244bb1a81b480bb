''' <summary>
''' Holds program-wide state as public module fields, plus a user32 binding: SendMessageV calls
''' SendMessageA with a String lParam, suited to list-box messages such as LB_DIR and
''' LB_SETTABSTOPS. The String fields keep Berater, Projekt and Kunde values as text, and a second
''' Kunde set ending in E sits beside the first. Array declarations give upper bounds, so
''' Projektdaten(2) has three slots, Anrede(3) four, Titel(5) six, Land(40) forty-one and
''' Freigabe(1) two. Nothing here sets initial values: Strings start as Nothing, Integers as 0 and
''' ProjektNeu as False, and any code may read or overwrite them at any time.
''' </summary>
Module modProjekt
    Declare Function SendMessageV Lib "user32" Alias "SendMessageA" (ByVal Hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
    Public Const LB_DIR = &H18D ' Get list of files (AddFile by wildcard)
    Public Const LB_SETTABSTOPS = &H192
    Public BrilanexBerater As String
    Public BeraterID As String
    Public BeraterName As String
    Public BeraterUN As String
    Public BeraterPW As String
    Public BeraterAnrede As String
    Public BeraterTel As String
    Public BeraterEmail As String
    Public ProjNummer As String
    Public Projekt As String
    Public ProjektNeu As Boolean
    Public GitterRow As Integer
    Public GitterCol As Integer
    Public ProjektVerzeichnis As String
    Public ProjektName As String
    Public ProjektKunde As String
    Public ProjektDatumVor As String
    Public ProjektDatumEnt As String
    Public ProjektDatumAusw As String
    Public ProjektDatumNach As String
    Public Projektdaten(2) As String
    Public Ortsname As String
    Public KundeFirma As String
    Public KundeVorname As String
    Public KundeNachname As String
    Public KundeAnrede As String
    Public KundeTitel As String
    Public KundeStraße As String
    Public KundeCode As String
    Public KundePLZ As String
    Public KundeOrt As String
    Public KundeTel As String
    Public KundeTel2 As String
    Public KundeEmail As String
    Public KundeMemo As String
    Public KundeFirmaE As String
    Public KundeVornameE As String
    Public KundeNachnameE As String
    Public KundeAnredeE As String
    Public KundeTitelE As String
    Public KundeStraßeE As String
    Public KundeCodeE As String
    Public KundePLZE As String
    Public KundeOrtE As String
    Public KundeTelE As String
    Public KundeTel2E As String
    Public KundeEmailE As String
    Public KundeFreigabeE As String
    Public Anrede(3) As String
    Public Titel(5) As String
    Public Land(40) As String
    Public Freigabe(1) As String

    Public c As Integer
    Public R As Integer
    Public ind1 As Integer
    Public ind2 As Integer
    Public ind3 As Integer
    Public ind4 As Integer
    Public ind5 As Integer
    Public ind6 As Integer
    Public ind7 As Integer
    Public lcode As String
End Module
