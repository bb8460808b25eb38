''' <summary>
''' Holds string constants for the CAD host name, version suffix and ProgID.
''' </summary>
Module V11
    Public Const CAD_Programm = "Bricscad"
    Public Const CAD_Programm_Version = " V11"
    Public Const CAD_GetObject = "BricscadApp.AcadApplication.11.0"

End Module
