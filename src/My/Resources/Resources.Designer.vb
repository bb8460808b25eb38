Namespace My.Resources
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("iXDim.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property strACTIVECOMMAND() As String
            Get
                Return ResourceManager.GetString("strACTIVECOMMAND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strALL() As String
            Get
                Return ResourceManager.GetString("strALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strANDTRYAGAIN() As String
            Get
                Return ResourceManager.GetString("strANDTRYAGAIN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strAPPLY() As String
            Get
                Return ResourceManager.GetString("strAPPLY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strBLUE() As String
            Get
                Return ResourceManager.GetString("strBLUE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strBYBLOCK() As String
            Get
                Return ResourceManager.GetString("strBYBLOCK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strBYLAYER() As String
            Get
                Return ResourceManager.GetString("strBYLAYER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCANCEL() As String
            Get
                Return ResourceManager.GetString("strCANCEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCHANGETEXTCOLOR() As String
            Get
                Return ResourceManager.GetString("strCHANGETEXTCOLOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCM() As String
            Get
                Return ResourceManager.GetString("strCM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCOLOR() As String
            Get
                Return ResourceManager.GetString("strCOLOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCONTACTSUPPORT() As String
            Get
                Return ResourceManager.GetString("strCONTACTSUPPORT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCURRENTDRAWING() As String
            Get
                Return ResourceManager.GetString("strCURRENTDRAWING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCYAN() As String
            Get
                Return ResourceManager.GetString("strCYAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDAYSLEFT() As String
            Get
                Return ResourceManager.GetString("strDAYSLEFT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strENTERNAMEKEY() As String
            Get
                Return ResourceManager.GetString("strENTERNAMEKEY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strERRORPROGRAMSTART() As String
            Get
                Return ResourceManager.GetString("strERRORPROGRAMSTART", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEVALUATION() As String
            Get
                Return ResourceManager.GetString("strEVALUATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEXAMPLEKEY() As String
            Get
                Return ResourceManager.GetString("strEXAMPLEKEY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEXAMPLENAME() As String
            Get
                Return ResourceManager.GetString("strEXAMPLENAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEXIT() As String
            Get
                Return ResourceManager.GetString("strEXIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEXPIRED() As String
            Get
                Return ResourceManager.GetString("strEXPIRED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFACTOR() As String
            Get
                Return ResourceManager.GetString("strFACTOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFILENOTFOUND() As String
            Get
                Return ResourceManager.GetString("strFILENOTFOUND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFOR() As String
            Get
                Return ResourceManager.GetString("strFOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strGREEN() As String
            Get
                Return ResourceManager.GetString("strGREEN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strHELP() As String
            Get
                Return ResourceManager.GetString("strHELP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strHOMEPAGE() As String
            Get
                Return ResourceManager.GetString("strHOMEPAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strHOMEPAGEANDORDER() As String
            Get
                Return ResourceManager.GetString("strHOMEPAGEANDORDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strINFO() As String
            Get
                Return ResourceManager.GetString("strINFO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strKEYINVALID() As String
            Get
                Return ResourceManager.GetString("strKEYINVALID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strKEYVALID() As String
            Get
                Return ResourceManager.GetString("strKEYVALID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strLICENSEOWNERKEY() As String
            Get
                Return ResourceManager.GetString("strLICENSEOWNERKEY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strLICENSEOWNERNAME() As String
            Get
                Return ResourceManager.GetString("strLICENSEOWNERNAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strM() As String
            Get
                Return ResourceManager.GetString("strM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strMAGENTA() As String
            Get
                Return ResourceManager.GetString("strMAGENTA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strMINIMIZEWINDOW() As String
            Get
                Return ResourceManager.GetString("strMINIMIZEWINDOW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strMM() As String
            Get
                Return ResourceManager.GetString("strMM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNEWVERSION() As String
            Get
                Return ResourceManager.GetString("strNEWVERSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNODRAWINGFOUND() As String
            Get
                Return ResourceManager.GetString("strNODRAWINGFOUND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNOTFOUND() As String
            Get
                Return ResourceManager.GetString("strNOTFOUND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOBJECTSCHANGED() As String
            Get
                Return ResourceManager.GetString("strOBJECTSCHANGED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOBJECTSDIDNOTMATCH() As String
            Get
                Return ResourceManager.GetString("strOBJECTSDIDNOTMATCH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOBJECTSELECTION() As String
            Get
                Return ResourceManager.GetString("strOBJECTSELECTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOBJECTSLOCKED() As String
            Get
                Return ResourceManager.GetString("strOBJECTSLOCKED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOBJECTSRESTORED() As String
            Get
                Return ResourceManager.GetString("strOBJECTSRESTORED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOBJECTSSELECTED() As String
            Get
                Return ResourceManager.GetString("strOBJECTSSELECTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOBJECTSWERENOARCHDIM() As String
            Get
                Return ResourceManager.GetString("strOBJECTSWERENOARCHDIM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOFF() As String
            Get
                Return ResourceManager.GetString("strOFF", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strON() As String
            Get
                Return ResourceManager.GetString("strON", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strONLYROTATEDANDALIGNED() As String
            Get
                Return ResourceManager.GetString("strONLYROTATEDANDALIGNED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOPENHOMEPAGE() As String
            Get
                Return ResourceManager.GetString("strOPENHOMEPAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPLEASELAUNCH() As String
            Get
                Return ResourceManager.GetString("strPLEASELAUNCH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPRECISION() As String
            Get
                Return ResourceManager.GetString("strPRECISION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPROGRAM() As String
            Get
                Return ResourceManager.GetString("strPROGRAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strQUESTIONMARK() As String
            Get
                Return ResourceManager.GetString("strQUESTIONMARK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRAISEMM() As String
            Get
                Return ResourceManager.GetString("strRAISEMM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRED() As String
            Get
                Return ResourceManager.GetString("strRED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strREGISTEREDTO() As String
            Get
                Return ResourceManager.GetString("strREGISTEREDTO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRESTORE() As String
            Get
                Return ResourceManager.GetString("strRESTORE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strROUNDTO() As String
            Get
                Return ResourceManager.GetString("strROUNDTO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSELECTION() As String
            Get
                Return ResourceManager.GetString("strSELECTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSUPPORT() As String
            Get
                Return ResourceManager.GetString("strSUPPORT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSUPPORTREQUEST() As String
            Get
                Return ResourceManager.GetString("strSUPPORTREQUEST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSYSTEMCLOCKBACK() As String
            Get
                Return ResourceManager.GetString("strSYSTEMCLOCKBACK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strUNEXPECTEDERROR() As String
            Get
                Return ResourceManager.GetString("strUNEXPECTEDERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strUNITOFEXISTINGDIM() As String
            Get
                Return ResourceManager.GetString("strUNITOFEXISTINGDIM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strUNLOCK() As String
            Get
                Return ResourceManager.GetString("strUNLOCK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strUNLOCKPROGRAM() As String
            Get
                Return ResourceManager.GetString("strUNLOCKPROGRAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strUPDATE() As String
            Get
                Return ResourceManager.GetString("strUPDATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strUPDATEFAILED() As String
            Get
                Return ResourceManager.GetString("strUPDATEFAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strUPDATEOK() As String
            Get
                Return ResourceManager.GetString("strUPDATEOK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strWHITE() As String
            Get
                Return ResourceManager.GetString("strWHITE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strYELLOW() As String
            Get
                Return ResourceManager.GetString("strYELLOW", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
