''' <summary>
''' Supplies project-wide string constants for the license notice and release identification; as
''' Module members they are usable anywhere without qualification.
''' </summary>
Module mMbnLizenz
    ''' <summary>
    ''' Concatenated at compile time; every piece but the last ends with vbCrLf, so the text has no
    ''' trailing line break.
    ''' </summary>
    Public Const sLIZENZ = "Dieses Programm ist freie Software (Freeware)." & vbCrLf &
    "Sie können es jederzeit auf beliebig vielen Computern nutzen." & vbCrLf &
    "Die Veröffentlichung dieses Programms erfolgt in der Hoffnung, dass es Ihnen von Nutzen sein wird," & vbCrLf &
    "aber OHNE IRGENDEINE GARANTIE." & vbCrLf &
    "Sogar ohne die implizite Garantie der MARKTREIFE oder der " & vbCrLf &
    "VERWENDBARKEIT FÜR EINEN BESTIMMTEN ZWECK." & vbCrLf &
    "Der Quellcode ist geistiges Eigentum von" & vbCrLf &
    "Dipl.Ing. Max Mustermann, 1000 Musterstadt, Österreich" & vbCrLf &
    "Copyright (C)[2017] DI. Max Mustermann"
    '-----------------------------------------------------------
    Public Const VERSION = "V 1.4.5"
    ''' <summary>
    ''' A String, not a Date, so it shows exactly as written.
    ''' </summary>
    Public Const VDATUM = "1.4.2020"
End Module
