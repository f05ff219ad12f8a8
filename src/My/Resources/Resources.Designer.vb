Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("norvoRia.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property strAC() As String
            Get
                Return ResourceManager.GetString("strAC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strALL() As String
            Get
                Return ResourceManager.GetString("strALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strALTERNATIVECOMMAND() As String
            Get
                Return ResourceManager.GetString("strALTERNATIVECOMMAND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strANDSETASCURRENT() As String
            Get
                Return ResourceManager.GetString("strANDSETASCURRENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strAUTOROTATION() As String
            Get
                Return ResourceManager.GetString("strAUTOROTATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strBIT() As String
            Get
                Return ResourceManager.GetString("strBIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCANCEL() As String
            Get
                Return ResourceManager.GetString("strCANCEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCENTER() As String
            Get
                Return ResourceManager.GetString("strCENTER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCENTERONPAGE() As String
            Get
                Return ResourceManager.GetString("strCENTERONPAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCHECKINGFILES() As String
            Get
                Return ResourceManager.GetString("strCHECKINGFILES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCLOSECOMPAREFILE() As String
            Get
                Return ResourceManager.GetString("strCLOSECOMPAREFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCLOSEPLOTFILE() As String
            Get
                Return ResourceManager.GetString("strCLOSEPLOTFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCOLOR() As String
            Get
                Return ResourceManager.GetString("strCOLOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCOLORDEPTH() As String
            Get
                Return ResourceManager.GetString("strCOLORDEPTH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCOMMANDLINEERROR() As String
            Get
                Return ResourceManager.GetString("strCOMMANDLINEERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCOMPAREFILE() As String
            Get
                Return ResourceManager.GetString("strCOMPAREFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCOMPLETED() As String
            Get
                Return ResourceManager.GetString("strCOMPLETED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCONTACTSUPPORT() As String
            Get
                Return ResourceManager.GetString("strCONTACTSUPPORT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCONVERSIONOPTIONS() As String
            Get
                Return ResourceManager.GetString("strCONVERSIONOPTIONS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCONVERT() As String
            Get
                Return ResourceManager.GetString("strCONVERT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCOPIES() As String
            Get
                Return ResourceManager.GetString("strCOPIES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCOPY() As String
            Get
                Return ResourceManager.GetString("strCOPY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCOPYTOCLIPBOARD() As String
            Get
                Return ResourceManager.GetString("strCOPYTOCLIPBOARD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCOULDNOTBECREATED() As String
            Get
                Return ResourceManager.GetString("strCOULDNOTBECREATED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCREATED() As String
            Get
                Return ResourceManager.GetString("strCREATED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCREATEFOLDER() As String
            Get
                Return ResourceManager.GetString("strCREATEFOLDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCREATEOUTPUTRECORD() As String
            Get
                Return ResourceManager.GetString("strCREATEOUTPUTRECORD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCREATEPERSONALPENSETTINGS() As String
            Get
                Return ResourceManager.GetString("strCREATEPERSONALPENSETTINGS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCREATINGLISTVIEW() As String
            Get
                Return ResourceManager.GetString("strCREATINGLISTVIEW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCURRENT() As String
            Get
                Return ResourceManager.GetString("strCURRENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCURRENTFILEINFO() As String
            Get
                Return ResourceManager.GetString("strCURRENTFILEINFO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCURRENTFILESELECTION() As String
            Get
                Return ResourceManager.GetString("strCURRENTFILESELECTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strCURRENTPENSETTINGSFILE() As String
            Get
                Return ResourceManager.GetString("strCURRENTPENSETTINGSFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDASH() As String
            Get
                Return ResourceManager.GetString("strDASH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDASHDOT() As String
            Get
                Return ResourceManager.GetString("strDASHDOT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDASHDOTDOT() As String
            Get
                Return ResourceManager.GetString("strDASHDOTDOT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDATE() As String
            Get
                Return ResourceManager.GetString("strDATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDAYSLEFT() As String
            Get
                Return ResourceManager.GetString("strDAYSLEFT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDESELECTALL() As String
            Get
                Return ResourceManager.GetString("strDESELECTALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDISPLAY() As String
            Get
                Return ResourceManager.GetString("strDISPLAY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDOT() As String
            Get
                Return ResourceManager.GetString("strDOT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDPI() As String
            Get
                Return ResourceManager.GetString("strDPI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strDRAWINGSIZE() As String
            Get
                Return ResourceManager.GetString("strDRAWINGSIZE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEDIT() As String
            Get
                Return ResourceManager.GetString("strEDIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEDITPERSONALPENSETTINGS() As String
            Get
                Return ResourceManager.GetString("strEDITPERSONALPENSETTINGS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEDITSETTINGSFORPEN() As String
            Get
                Return ResourceManager.GetString("strEDITSETTINGSFORPEN", resourceCulture)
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
        
        Friend ReadOnly Property strEXAMPLE() As String
            Get
                Return ResourceManager.GetString("strEXAMPLE", resourceCulture)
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
        
        Friend ReadOnly Property strEXPORTFOLDEROPTIONS() As String
            Get
                Return ResourceManager.GetString("strEXPORTFOLDEROPTIONS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEXPORTFORMAT() As String
            Get
                Return ResourceManager.GetString("strEXPORTFORMAT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEXPORTOPTIONS() As String
            Get
                Return ResourceManager.GetString("strEXPORTOPTIONS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strEXPORTPLOTFLE() As String
            Get
                Return ResourceManager.GetString("strEXPORTPLOTFLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFAVORITES() As String
            Get
                Return ResourceManager.GetString("strFAVORITES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFAVORITESADD() As String
            Get
                Return ResourceManager.GetString("strFAVORITESADD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFAVORITESDELETE() As String
            Get
                Return ResourceManager.GetString("strFAVORITESDELETE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFAVORITESEXISTSALREADY() As String
            Get
                Return ResourceManager.GetString("strFAVORITESEXISTSALREADY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFAVORITESEXISTSNOT() As String
            Get
                Return ResourceManager.GetString("strFAVORITESEXISTSNOT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFAVORITESREMOVE() As String
            Get
                Return ResourceManager.GetString("strFAVORITESREMOVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFILE() As String
            Get
                Return ResourceManager.GetString("strFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFILEACCESSDENIED() As String
            Get
                Return ResourceManager.GetString("strFILEACCESSDENIED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFILEALREADYEXISTS() As String
            Get
                Return ResourceManager.GetString("strFILEALREADYEXISTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFILENAME() As String
            Get
                Return ResourceManager.GetString("strFILENAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFILENOTFOUND() As String
            Get
                Return ResourceManager.GetString("strFILENOTFOUND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFILESELECTIONINFO() As String
            Get
                Return ResourceManager.GetString("strFILESELECTIONINFO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFILESINFOLDER() As String
            Get
                Return ResourceManager.GetString("strFILESINFOLDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFILESIZE() As String
            Get
                Return ResourceManager.GetString("strFILESIZE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFILTER1() As String
            Get
                Return ResourceManager.GetString("strFILTER1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFILTER2() As String
            Get
                Return ResourceManager.GetString("strFILTER2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFITTOPAGE() As String
            Get
                Return ResourceManager.GetString("strFITTOPAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFLIP() As String
            Get
                Return ResourceManager.GetString("strFLIP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFOLDER() As String
            Get
                Return ResourceManager.GetString("strFOLDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFOLDERNOTFOUND() As String
            Get
                Return ResourceManager.GetString("strFOLDERNOTFOUND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strFOLDERSELECTION() As String
            Get
                Return ResourceManager.GetString("strFOLDERSELECTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strGENERALOPTIONS() As String
            Get
                Return ResourceManager.GetString("strGENERALOPTIONS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strGRAYSCALE() As String
            Get
                Return ResourceManager.GetString("strGRAYSCALE", resourceCulture)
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
        
        Friend ReadOnly Property strIN() As String
            Get
                Return ResourceManager.GetString("strIN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strINFO() As String
            Get
                Return ResourceManager.GetString("strINFO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strINFORMATION() As String
            Get
                Return ResourceManager.GetString("strINFORMATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strKEEPCURRENTFILESELECTION() As String
            Get
                Return ResourceManager.GetString("strKEEPCURRENTFILESELECTION", resourceCulture)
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
        
        Friend ReadOnly Property strLANDSCAPE() As String
            Get
                Return ResourceManager.GetString("strLANDSCAPE", resourceCulture)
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
        
        Friend ReadOnly Property strLOADPERSONALPENSETTINGS() As String
            Get
                Return ResourceManager.GetString("strLOADPERSONALPENSETTINGS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strMIRROR() As String
            Get
                Return ResourceManager.GetString("strMIRROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strMONOCHROME() As String
            Get
                Return ResourceManager.GetString("strMONOCHROME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNAME() As String
            Get
                Return ResourceManager.GetString("strNAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNEWVERSION() As String
            Get
                Return ResourceManager.GetString("strNEWVERSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNEXTPAGE() As String
            Get
                Return ResourceManager.GetString("strNEXTPAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNO() As String
            Get
                Return ResourceManager.GetString("strNO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNOFILESFOUNDINFOLDER() As String
            Get
                Return ResourceManager.GetString("strNOFILESFOUNDINFOLDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNOFILESSELECTED() As String
            Get
                Return ResourceManager.GetString("strNOFILESSELECTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNOFURTHEROPTIONSAVAILABLE() As String
            Get
                Return ResourceManager.GetString("strNOFURTHEROPTIONSAVAILABLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNOPLOTFILE() As String
            Get
                Return ResourceManager.GetString("strNOPLOTFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNOTAVALIDPENSETTINGSFILE() As String
            Get
                Return ResourceManager.GetString("strNOTAVALIDPENSETTINGSFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNOTDEFINED() As String
            Get
                Return ResourceManager.GetString("strNOTDEFINED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strNUMBEROFCOPIES() As String
            Get
                Return ResourceManager.GetString("strNUMBEROFCOPIES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOFF() As String
            Get
                Return ResourceManager.GetString("strOFF", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOK() As String
            Get
                Return ResourceManager.GetString("strOK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strON() As String
            Get
                Return ResourceManager.GetString("strON", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strONLYSHOWPENSUSEDINDRAWING() As String
            Get
                Return ResourceManager.GetString("strONLYSHOWPENSUSEDINDRAWING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strONLYSHOWPLOTFILES() As String
            Get
                Return ResourceManager.GetString("strONLYSHOWPLOTFILES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOPENCOMPAREFILE() As String
            Get
                Return ResourceManager.GetString("strOPENCOMPAREFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOPENEXPLORER() As String
            Get
                Return ResourceManager.GetString("strOPENEXPLORER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOPENFILEINPLOTVIEWER() As String
            Get
                Return ResourceManager.GetString("strOPENFILEINPLOTVIEWER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOPENFOLDER() As String
            Get
                Return ResourceManager.GetString("strOPENFOLDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOPENHOMEPAGE() As String
            Get
                Return ResourceManager.GetString("strOPENHOMEPAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOPENPLOTFILE() As String
            Get
                Return ResourceManager.GetString("strOPENPLOTFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOPTIONS() As String
            Get
                Return ResourceManager.GetString("strOPTIONS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strORIENTATION() As String
            Get
                Return ResourceManager.GetString("strORIENTATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOUT() As String
            Get
                Return ResourceManager.GetString("strOUT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOUTPUTDEVICE() As String
            Get
                Return ResourceManager.GetString("strOUTPUTDEVICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOUTPUTMODE() As String
            Get
                Return ResourceManager.GetString("strOUTPUTMODE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOUTPUTRECORD() As String
            Get
                Return ResourceManager.GetString("strOUTPUTRECORD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strOVERWRITE() As String
            Get
                Return ResourceManager.GetString("strOVERWRITE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPAGE() As String
            Get
                Return ResourceManager.GetString("strPAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPAN() As String
            Get
                Return ResourceManager.GetString("strPAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPAPERSIZE() As String
            Get
                Return ResourceManager.GetString("strPAPERSIZE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPC() As String
            Get
                Return ResourceManager.GetString("strPC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPEN() As String
            Get
                Return ResourceManager.GetString("strPEN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPENTABLE() As String
            Get
                Return ResourceManager.GetString("strPENTABLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPERSONALPENSETTINGS() As String
            Get
                Return ResourceManager.GetString("strPERSONALPENSETTINGS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPLEASEWAIT() As String
            Get
                Return ResourceManager.GetString("strPLEASEWAIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPLOTCONVERTER() As String
            Get
                Return ResourceManager.GetString("strPLOTCONVERTER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPLOTMANAGER() As String
            Get
                Return ResourceManager.GetString("strPLOTMANAGER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPLOTTER() As String
            Get
                Return ResourceManager.GetString("strPLOTTER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPLOTVIEWER() As String
            Get
                Return ResourceManager.GetString("strPLOTVIEWER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPM() As String
            Get
                Return ResourceManager.GetString("strPM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPORTRAIT() As String
            Get
                Return ResourceManager.GetString("strPORTRAIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPOSTER() As String
            Get
                Return ResourceManager.GetString("strPOSTER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPPS() As String
            Get
                Return ResourceManager.GetString("strPPS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPREFIX() As String
            Get
                Return ResourceManager.GetString("strPREFIX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPREVIEW() As String
            Get
                Return ResourceManager.GetString("strPREVIEW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPREVIOUSPAGE() As String
            Get
                Return ResourceManager.GetString("strPREVIOUSPAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPRINT() As String
            Get
                Return ResourceManager.GetString("strPRINT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPRINTERNOTFOUND() As String
            Get
                Return ResourceManager.GetString("strPRINTERNOTFOUND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strPRINTOPTIONS() As String
            Get
                Return ResourceManager.GetString("strPRINTOPTIONS", resourceCulture)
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
        
        Friend ReadOnly Property strREFRESHFILELIST() As String
            Get
                Return ResourceManager.GetString("strREFRESHFILELIST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strREGISTEREDTO() As String
            Get
                Return ResourceManager.GetString("strREGISTEREDTO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRELOAD() As String
            Get
                Return ResourceManager.GetString("strRELOAD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRESET() As String
            Get
                Return ResourceManager.GetString("strRESET", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strRESOLUTION() As String
            Get
                Return ResourceManager.GetString("strRESOLUTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strROTATION() As String
            Get
                Return ResourceManager.GetString("strROTATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSAVE() As String
            Get
                Return ResourceManager.GetString("strSAVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSAVEAS() As String
            Get
                Return ResourceManager.GetString("strSAVEAS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSAVED() As String
            Get
                Return ResourceManager.GetString("strSAVED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSCALE() As String
            Get
                Return ResourceManager.GetString("strSCALE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSELECTALL() As String
            Get
                Return ResourceManager.GetString("strSELECTALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSELECTEDPLOTFILES() As String
            Get
                Return ResourceManager.GetString("strSELECTEDPLOTFILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSELECTFOLDERWITHPLOTFILES() As String
            Get
                Return ResourceManager.GetString("strSELECTFOLDERWITHPLOTFILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSETTHISNUMBEROFCOPIES() As String
            Get
                Return ResourceManager.GetString("strSETTHISNUMBEROFCOPIES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSHOWPENWEIGHT() As String
            Get
                Return ResourceManager.GetString("strSHOWPENWEIGHT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSHOWPOLYGONSFILLED() As String
            Get
                Return ResourceManager.GetString("strSHOWPOLYGONSFILLED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSHOWRASTERTRANSPARENT() As String
            Get
                Return ResourceManager.GetString("strSHOWRASTERTRANSPARENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSOLID() As String
            Get
                Return ResourceManager.GetString("strSOLID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSQUAREMETER() As String
            Get
                Return ResourceManager.GetString("strSQUAREMETER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSTATE() As String
            Get
                Return ResourceManager.GetString("strSTATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSTYLE() As String
            Get
                Return ResourceManager.GetString("strSTYLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strSUFFIX() As String
            Get
                Return ResourceManager.GetString("strSUFFIX", resourceCulture)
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
        
        Friend ReadOnly Property strTOTAL() As String
            Get
                Return ResourceManager.GetString("strTOTAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strTOTALCONVERSION() As String
            Get
                Return ResourceManager.GetString("strTOTALCONVERSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strTOTALOUTPUT() As String
            Get
                Return ResourceManager.GetString("strTOTALOUTPUT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strTOWIDTH() As String
            Get
                Return ResourceManager.GetString("strTOWIDTH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strUNEXPECTEDERROR() As String
            Get
                Return ResourceManager.GetString("strUNEXPECTEDERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strUNKNOWNFILETYPE() As String
            Get
                Return ResourceManager.GetString("strUNKNOWNFILETYPE", resourceCulture)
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
        
        Friend ReadOnly Property strUSEALTERNATIVECOMMAND() As String
            Get
                Return ResourceManager.GetString("strUSEALTERNATIVECOMMAND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strUSEPERSONALPENSETTINGS() As String
            Get
                Return ResourceManager.GetString("strUSEPERSONALPENSETTINGS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strVF1() As String
            Get
                Return ResourceManager.GetString("strVF1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strVF2() As String
            Get
                Return ResourceManager.GetString("strVF2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strVF3() As String
            Get
                Return ResourceManager.GetString("strVF3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strWIDTH() As String
            Get
                Return ResourceManager.GetString("strWIDTH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strWINDOW() As String
            Get
                Return ResourceManager.GetString("strWINDOW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strWRONGVERSION() As String
            Get
                Return ResourceManager.GetString("strWRONGVERSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strYES() As String
            Get
                Return ResourceManager.GetString("strYES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strYESNO() As String
            Get
                Return ResourceManager.GetString("strYESNO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property strZOOM() As String
            Get
                Return ResourceManager.GetString("strZOOM", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
