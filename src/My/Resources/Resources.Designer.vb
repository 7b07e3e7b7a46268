Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Calleza.Resources", GetType(Resources).Assembly)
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
        
        Friend ReadOnly Property _FW_Overview() As String
            Get
                Return ResourceManager.GetString("_FW_Overview", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _HW_Overview() As String
            Get
                Return ResourceManager.GetString("_HW_Overview", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _SNS_Presets() As String
            Get
                Return ResourceManager.GetString("_SNS_Presets", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _Translations() As String
            Get
                Return ResourceManager.GetString("_Translations", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AVR_IO_DB64() As String
            Get
                Return ResourceManager.GetString("AVR_IO_DB64", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AVR_IO_DB641() As String
            Get
                Return ResourceManager.GetString("AVR_IO_DB641", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AVR_IO_M328() As String
            Get
                Return ResourceManager.GetString("AVR_IO_M328", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Base_Config() As String
            Get
                Return ResourceManager.GetString("CNC_Base_Config", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_CS_LPT_Inputs() As String
            Get
                Return ResourceManager.GetString("CNC_CS_LPT_Inputs", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Keyboard_STD_NEW() As String
            Get
                Return ResourceManager.GetString("CNC_Keyboard_STD_NEW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Keyboard_STD_OLD() As String
            Get
                Return ResourceManager.GetString("CNC_Keyboard_STD_OLD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Benezan_Mini() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Benezan_Mini", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Benezan_TripleBeast() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Benezan_TripleBeast", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_BZT_ST() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_BZT_ST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_China_TB() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_China_TB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_CNCPlus_SMS303() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_CNCPlus_SMS303", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_CNCProfi_KJ() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_CNCProfi_KJ", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_CNCStep_Zero() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_CNCStep_Zero", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Hammer_HNC() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Hammer_HNC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Langenfeld_Parallelinterface() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Langenfeld_Parallelinterface", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Leadshine_MX() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Leadshine_MX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Letmathe_MDLCNC() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Letmathe_MDLCNC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Lewetz_Step3S() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Lewetz_Step3S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Mechaplus() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Mechaplus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Mechapro_SliderSFX() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Mechapro_SliderSFX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_OMC_STV2() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_OMC_STV2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Optimum_ControllerIV() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Optimum_ControllerIV", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Proxxon_FF500BL() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Proxxon_FF500BL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Proxxon_MF70() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Proxxon_MF70", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Sorotec_AdvancedPro() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Sorotec_AdvancedPro", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Stepcraft() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Stepcraft", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_StepFour() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_StepFour", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CNC_Preset_Usovo_Uni1500() As String
            Get
                Return ResourceManager.GetString("CNC_Preset_Usovo_Uni1500", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cursor_Move() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Cursor_Move", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Cursor_Rotate() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Cursor_Rotate", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Cursor_X() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Cursor_X", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Cursor_Y() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Cursor_Y", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property dxf_footer() As String
            Get
                Return ResourceManager.GetString("dxf_footer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property dxf_header() As String
            Get
                Return ResourceManager.GetString("dxf_header", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_AVR64DB_hex() As String
            Get
                Return ResourceManager.GetString("FW_AVR64DB_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_C_328_hex() As String
            Get
                Return ResourceManager.GetString("FW_C_328_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_C_328_map() As String
            Get
                Return ResourceManager.GetString("FW_C_328_map", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_C_328_PB_hex() As String
            Get
                Return ResourceManager.GetString("FW_C_328_PB_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_C_328_PB_map() As String
            Get
                Return ResourceManager.GetString("FW_C_328_PB_map", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_2560_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_2560_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_2560HF_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_2560HF_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_328_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_328_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_328B_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_328B_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_328B_NEG_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_328B_NEG_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_328B_PB_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_328B_PB_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_328B_PB_NEG_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_328B_PB_NEG_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_328B_PBHF_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_328B_PBHF_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_328B_PBHF_NEG_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_328B_PBHF_NEG_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_328BHF_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_328BHF_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_328BHF_NEG_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_328BHF_NEG_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_E_328HF_hex() As String
            Get
                Return ResourceManager.GetString("FW_E_328HF_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_G_08_hex() As String
            Get
                Return ResourceManager.GetString("FW_G_08_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_G_PWM_hex() As String
            Get
                Return ResourceManager.GetString("FW_G_PWM_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_G_Safe_hex() As String
            Get
                Return ResourceManager.GetString("FW_G_Safe_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_LPT64DB_hex() As String
            Get
                Return ResourceManager.GetString("FW_LPT64DB_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_LPT64DB_map() As String
            Get
                Return ResourceManager.GetString("FW_LPT64DB_map", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FW_Ramps_hex() As String
            Get
                Return ResourceManager.GetString("FW_Ramps_hex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property img_abzweigung() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_abzweigung", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_align() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_align", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_align_center() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_align_center", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_align_corner() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_align_corner", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_align_edge() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_align_edge", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_allowance() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_allowance", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_anbinden() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_anbinden", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_anfahrpunkt() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_anfahrpunkt", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_angled() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_angled", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_ecke() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_ecke", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_kreismitte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_kreismitte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_kreismitte_button() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_kreismitte_button", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_rechteckmitte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_rechteckmitte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_rechteckmitte_button() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_rechteckmitte_button", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_schräg() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_schräg", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_schräg_mitte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_schräg_mitte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_X1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_X1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_X2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_X2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_Y1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_Y1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_Y2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_Y2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_antasten_Z() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_antasten_Z", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Arbeitsbereich() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Arbeitsbereich", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_arduino() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_arduino", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_arrow() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_arrow", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_AT_CRA() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_AT_CRA", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_AT_DC() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_AT_DC", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_AT_EA() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_AT_EA", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_AT_IS() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_AT_IS", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_AT_XYZ() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_AT_XYZ", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Auge_geschlossen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Auge_geschlossen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Auge_offen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Auge_offen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_auge1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_auge1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_auge2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_auge2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Autoantasten_XYZ() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Autoantasten_XYZ", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Autoantasten_XYZA() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Autoantasten_XYZA", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_bohrung() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_bohrung", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_bold() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_bold", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_cam() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_cam", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_carve() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_carve", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_center_offset() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_center_offset", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_center_offset_rounding() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_center_offset_rounding", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_checked() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_checked", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_clamp() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_clamp", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_code() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_code", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_compressor() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_compressor", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Copy() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Copy", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_cursor() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_cursor", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Cursor2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Cursor2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_cylinder() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_cylinder", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Decouple() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Decouple", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_depth() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_depth", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Diameter() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Diameter", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_DN() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_DN", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_down() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_down", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_dragknife() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_dragknife", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_drawing() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_drawing", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_drw_Bogen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_drw_Bogen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_drw_Kreis() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_drw_Kreis", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_drw_Linie() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_drw_Linie", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_drw_Rechteck() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_drw_Rechteck", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_drw_Spline() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_drw_Spline", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_eckenfreifräsen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_eckenfreifräsen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_edge_radius() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_edge_radius", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_edit() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_edit", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_faster() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_faster", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_fileopen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_fileopen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_find_center() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_find_center", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_flood() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_flood", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Abrunden() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Abrunden", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Bohrer() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Bohrer", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Fase() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Fase", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Gewinde() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Gewinde", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Gravur() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Gravur", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Kegel() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Kegel", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Kugel() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Kugel", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Laser() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Laser", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Normal() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Normal", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Obenunten() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Obenunten", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Profil() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Profil", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Radius() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Radius", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Abrunden() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Abrunden", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Bohrer() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Bohrer", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Fase() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Fase", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Gewinde() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Gewinde", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Gravur() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Gravur", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Kegel() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Kegel", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Kugel() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Kugel", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Laser() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Laser", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Normal() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Normal", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Obenunten() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Obenunten", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Profil() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Profil", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_Radius() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_Radius", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_Skizze_T_Slot() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_Skizze_T_Slot", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Fräser_T_Slot() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Fräser_T_Slot", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_G00() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_G00", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_G01() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_G01", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_G02() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_G02", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_G02_Down() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_G02_Down", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_G02_Up() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_G02_Up", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_G03() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_G03", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_G03_Down() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_G03_Down", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_G03_Up() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_G03_Up", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_G04() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_G04", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_gamepad() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_gamepad", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_gewinde() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_gewinde", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Gewinde_A() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Gewinde_A", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Gewinde_I() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Gewinde_I", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Gewinde_L() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Gewinde_L", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Gewinde_R() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Gewinde_R", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_gravur() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_gravur", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Grid() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Grid", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Group() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Group", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Gxx() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Gxx", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_halftoner() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_halftoner", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_hand() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_hand", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Hole() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Hole", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_home() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_home", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_ht_interlaced() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_ht_interlaced", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_ht_lines() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_ht_lines", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_HT_Lines_XY() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_HT_Lines_XY", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_ht_punkte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_ht_punkte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_ht_sinus() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_ht_sinus", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_ht_triangles() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_ht_triangles", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_indent() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_indent", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_induktiv() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_induktiv", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_innen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_innen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_input() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_input", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_insel() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_insel", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_italic() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_italic", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_konturfolgend() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_konturfolgend", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_kreistasche() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_kreistasche", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_lamp() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_lamp", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_laser() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_laser", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_light() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_light", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_links() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_links", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_list() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_list", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_logo() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_logo", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_loop_oscillation() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_loop_oscillation", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_loop_stepover() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_loop_stepover", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_loop_width() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_loop_width", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_lpt() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_lpt", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_lupe() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_lupe", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_lupe2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_lupe2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_mirror() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_mirror", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_mirror_h() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_mirror_h", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_mirror_v() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_mirror_v", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_mist() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_mist", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_mitte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_mitte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_More() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_More", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_mouse_control() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_mouse_control", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_move() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_move", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Move_A() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Move_A", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Move_XY() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Move_XY", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_no() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_no", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_None() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_None", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_NP_C() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_NP_C", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_NP_L() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_NP_L", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_NP_R() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_NP_R", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_nullen_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_nullen_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_nullen_z() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_nullen_z", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_nullpunkt() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_nullpunkt", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Nullpunkt_Aussen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nullpunkt_Aussen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Nullpunkt_Block_Links() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nullpunkt_Block_Links", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Nullpunkt_Block_Mitte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nullpunkt_Block_Mitte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Nullpunkt_Block_Rechts() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nullpunkt_Block_Rechts", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Nullpunkt_Innen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nullpunkt_Innen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Nullpunkt_Mitte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nullpunkt_Mitte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Nullpunkt_Zeichnung() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nullpunkt_Zeichnung", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Nullpunkt_Zeichnung_Links() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nullpunkt_Zeichnung_Links", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Nullpunkt_Zeichnung_Mitte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nullpunkt_Zeichnung_Mitte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Nullpunkt_Zeichnung_Rechts() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Nullpunkt_Zeichnung_Rechts", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_oscillation() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_oscillation", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Output_off() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Output_off", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Output_on() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Output_on", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_overcut() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_overcut", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Part() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Part", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Paste() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Paste", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_pause() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_pause", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Planen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Planen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Img_Planen_Circ() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Img_Planen_Circ", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Img_Planen_Rect() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Img_Planen_Rect", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_play() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_play", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Plunge_Angle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Plunge_Angle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_plungeangle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_plungeangle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_plus() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_plus", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_pocket_linear() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_pocket_linear", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_pocket_parallel() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_pocket_parallel", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_pocket_peeling() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_pocket_peeling", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_PPP() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_PPP", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_punkt_kreismitte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_punkt_kreismitte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_punkt_normal() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_punkt_normal", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_punkte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_punkte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_QR() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_QR", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_QR_Carve() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_QR_Carve", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_QR_Drill() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_QR_Drill", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_QR_Engrave() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_QR_Engrave", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_QR_Pocket() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_QR_Pocket", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Question() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Question", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_regler() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_regler", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_reihenfolge() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_reihenfolge", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_reihenfolge_r() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_reihenfolge_r", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Rename() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Rename", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_reset() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_reset", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_rotate() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_rotate", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Rotate_L() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Rotate_L", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_rz() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_rz", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_save() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_save", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_SB_Box() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_SB_Box", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_SB_UD() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_SB_UD", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_scale() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_scale", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_schalter_induktiv() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_schalter_induktiv", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_schalter_mechanisch() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_schalter_mechanisch", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Schloss_auf() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Schloss_auf", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Schloss_zu() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Schloss_zu", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Schloss_zu_zentriert() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Schloss_zu_zentriert", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_schloss1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_schloss1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_schloss2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_schloss2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_schnittpunkt() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_schnittpunkt", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_SM_DRW() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_SM_DRW", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_SM_FILE() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_SM_FILE", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_SM_LAYER() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_SM_LAYER", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_SM_OBJ() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_SM_OBJ", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_solid_of_revolution() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_solid_of_revolution", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Spandicke() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Spandicke", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_spindle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_spindle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Spindle_off() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Spindle_off", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Spindle_On() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Spindle_On", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_ssr() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_ssr", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_startdepth() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_startdepth", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_startpunkt() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_startpunkt", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_stempel() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_stempel", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_stepover() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_stepover", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_stl_yes() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_stl_yes", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_stop() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_stop", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Stop2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Stop2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Stufenhoehe() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Stufenhoehe", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_suchen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_suchen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_surfacescan() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_surfacescan", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_table() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_table", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_tasche() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_tasche", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_tastatur() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_tastatur", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_tastplatte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_tastplatte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_tastplatte_button() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_tastplatte_button", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_text() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_text", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_text_block() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_text_block", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_text_kontur() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_text_kontur", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_text_kreis() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_text_kreis", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_text_links() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_text_links", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_text_mitte() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_text_mitte", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Text_Rahmen() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Text_Rahmen", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_textstyle_carve() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_textstyle_carve", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_Textstyle_Carve_Inside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_Textstyle_Carve_Inside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_Textstyle_Carve_Outside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_Textstyle_Carve_Outside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Textstyle_DXF() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Textstyle_DXF", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_textstyle_engraving() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_textstyle_engraving", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_textstyle_inside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_textstyle_inside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_Textstyle_Layer() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_Textstyle_Layer", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_textstyle_outside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_textstyle_outside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_textstyle_pocket() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_textstyle_pocket", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_Textstyle_Pocket_Inside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_Textstyle_Pocket_Inside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property IMG_Textstyle_Pocket_Outside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("IMG_Textstyle_Pocket_Outside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_th() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_th", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Thread_IL() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Thread_IL", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Thread_IR() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Thread_IR", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Thread_OL() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Thread_OL", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Thread_OR() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Thread_OR", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Thumb_0() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Thumb_0", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Thumb_1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Thumb_1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Thumb_2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Thumb_2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Thumb_3() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Thumb_3", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Thumb_4() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Thumb_4", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_tile() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_tile", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Tile_R() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Tile_R", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Tile_XY() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Tile_XY", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_tip_angle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_tip_angle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_tip_angle2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_tip_angle2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Tip_Angle3() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Tip_Angle3", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_tip_offset() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_tip_offset", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_tip_offset_chamfer() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_tip_offset_chamfer", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_tool() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_tool", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Tool_Change() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Tool_Change", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Tool_Library() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Tool_Library", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Tool_Measure() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Tool_Measure", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_toolchange() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_toolchange", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_toolpath() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_toolpath", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_toolsensor() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_toolsensor", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Tranform_Von() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Tranform_Von", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Transform_Nach() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Transform_Nach", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_turn() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_turn", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_tw() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_tw", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_txt_Carve_Inside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_txt_Carve_Inside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_txt_Carve_Outside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_txt_Carve_Outside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_txt_Engraving() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_txt_Engraving", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_txt_Inside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_txt_Inside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_txt_Layer() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_txt_Layer", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_txt_Outside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_txt_Outside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_txt_Pocket_Inside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_txt_Pocket_Inside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_txt_Pocket_Outside() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_txt_Pocket_Outside", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_UD() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_UD", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_UD_D() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_UD_D", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_UD_N() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_UD_N", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_UD_U() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_UD_U", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_unchecked() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_unchecked", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Ungroup() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Ungroup", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_up() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_up", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_vac() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_vac", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Vc() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Vc", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_ventil() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_ventil", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Verschieben() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Verschieben", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_vfd() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_vfd", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Video() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Video", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_Wait() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_Wait", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_wandler() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_wandler", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_yes() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_yes", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_z_inc() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_z_inc", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_zahnrad() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_zahnrad", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property img_zustellung() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("img_zustellung", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property PP_ArcDroid() As String
            Get
                Return ResourceManager.GetString("PP_ArcDroid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Beamicon() As String
            Get
                Return ResourceManager.GetString("PP_Beamicon", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_BZT() As String
            Get
                Return ResourceManager.GetString("PP_BZT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_CNC_Graf() As String
            Get
                Return ResourceManager.GetString("PP_CNC_Graf", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Contour2() As String
            Get
                Return ResourceManager.GetString("PP_Contour2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Datron() As String
            Get
                Return ResourceManager.GetString("PP_Datron", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Default() As String
            Get
                Return ResourceManager.GetString("PP_Default", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Didras() As String
            Get
                Return ResourceManager.GetString("PP_Didras", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Easel() As String
            Get
                Return ResourceManager.GetString("PP_Easel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Eding_CNC() As String
            Get
                Return ResourceManager.GetString("PP_Eding_CNC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Calleza() As String
            Get
                Return ResourceManager.GetString("PP_Calleza", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Calleza_TL() As String
            Get
                Return ResourceManager.GetString("PP_Calleza_TL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Flextos() As String
            Get
                Return ResourceManager.GetString("PP_Flextos", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Format4_F4G() As String
            Get
                Return ResourceManager.GetString("PP_Format4_F4G", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Format4_ISO() As String
            Get
                Return ResourceManager.GetString("PP_Format4_ISO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_GRBL() As String
            Get
                Return ResourceManager.GetString("PP_GRBL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_HEIDENHAIN_Alt() As String
            Get
                Return ResourceManager.GetString("PP_HEIDENHAIN_Alt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_HEIDENHAIN_GCODE() As String
            Get
                Return ResourceManager.GetString("PP_HEIDENHAIN_GCODE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_HEIDENHAIN_Klartext() As String
            Get
                Return ResourceManager.GetString("PP_HEIDENHAIN_Klartext", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_HPGL() As String
            Get
                Return ResourceManager.GetString("PP_HPGL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Isel_Editasc() As String
            Get
                Return ResourceManager.GetString("PP_Isel_Editasc", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Isel_NCP() As String
            Get
                Return ResourceManager.GetString("PP_Isel_NCP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_KinetiC_NC() As String
            Get
                Return ResourceManager.GetString("PP_KinetiC_NC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Linux_CNC() As String
            Get
                Return ResourceManager.GetString("PP_Linux_CNC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Mach3() As String
            Get
                Return ResourceManager.GetString("PP_Mach3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Marlin() As String
            Get
                Return ResourceManager.GetString("PP_Marlin", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Maslow() As String
            Get
                Return ResourceManager.GetString("PP_Maslow", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_NC_Easy() As String
            Get
                Return ResourceManager.GetString("PP_NC_Easy", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_NCCAD() As String
            Get
                Return ResourceManager.GetString("PP_NCCAD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Planet_CNC() As String
            Get
                Return ResourceManager.GetString("PP_Planet_CNC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Set_ASCII() As String
            Get
                Return ResourceManager.GetString("PP_Set_ASCII", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Siemens_Shopmill() As String
            Get
                Return ResourceManager.GetString("PP_Siemens_Shopmill", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_UCCNC() As String
            Get
                Return ResourceManager.GetString("PP_UCCNC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_VHF() As String
            Get
                Return ResourceManager.GetString("PP_VHF", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_WinPC_NC() As String
            Get
                Return ResourceManager.GetString("PP_WinPC_NC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_WinPC_NC_Light() As String
            Get
                Return ResourceManager.GetString("PP_WinPC_NC_Light", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PP_Xpertmill() As String
            Get
                Return ResourceManager.GetString("PP_Xpertmill", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property preset_Handrad_0001() As String
            Get
                Return ResourceManager.GetString("preset_Handrad_0001", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property preset_Handrad_0002() As String
            Get
                Return ResourceManager.GetString("preset_Handrad_0002", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Settings_Tool_Properties() As String
            Get
                Return ResourceManager.GetString("Settings_Tool_Properties", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Settings_Tool_Properties1() As String
            Get
                Return ResourceManager.GetString("Settings_Tool_Properties1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SN_old() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("SN_old", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Spindle_Presets() As String
            Get
                Return ResourceManager.GetString("Spindle_Presets", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
