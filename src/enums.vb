' Declares the program's enumerations; nothing here runs. Enums marked As Byte are stored in one
' byte, and the rest are Integer-based. Members without an explicit value count up from 0 in
' declaration order. Inserting or moving a member therefore renumbers every later member and
' changes what any stored or exchanged number means. Trailing members such as Ende or Last equal
' the count of members before them.
Namespace Calleza
''' <summary>
''' Each member has the same number as the same-named VREF member (V1024 = &amp;H80 in both). VDD
''' matches VCC and VREFA matches V_EXT, and &amp;H84 is named in neither.
''' </summary>
Public Enum A64_Vref
    V1024 = &H80
    V2048 = &H81
    V4096 = &H82
    V2500 = &H83
    VDD = &H85
    VREFA = &H86
End Enum
''' <summary>
''' Members follow the same order as the two-position entries OVR_Feed to JOY_Z of both status
''' blocks, so OVR_Feed + 2 * member lands on the matching entry. In StatusBlock64, 10 + 2 * 2 = 14
''' = JOY_X; in StatusBlock, 9 + 4 = 13 = JOY_X.
''' </summary>
Public Enum ADC
    OVR_Feed
    OVR_Spindle
    JOY_X
    JOY_Y
    JOY_Z
End Enum
Public Enum Bootloader
    None
    M328
    M2560
    Calleza
End Enum
''' <summary>
''' Implicit values run from Frei = 0 to Manual = 37.
''' </summary>
Public Enum ControlMessage As Byte
    Frei
    Add_CMD
    Statustimer
    Autozero
    Scan
    Autoport
    Identify
    Tastatur
    Maus
    Mausrad
    Gamepad
    Kommandointerpreter
    Hotkey_Makro
    Programm
    Spindel
    Handrad
    Joystick
    Servo
    Output
    Coolant
    Indexing
    Referenzfahrt
    Werkzeuglängenmessung
    Toolchange
    Surfacescan
    Antasten
    Parken
    Warten
    Hotkey_Wait
    Joy_Adjust
    Leveling
    Plattenschneiden
    ATC
    HW_Prog
    Bootloader
    Beenden
    Force
    Manual
End Enum
''' <summary>
''' Values are explicit, and 19, 23 and 27 have no name. Casting one of those numbers to CMD gives a
''' value whose ToString is just the number.
''' </summary>
Public Enum CMD As Byte
    Reset = 0
    Identify = 1
    Get_Config = 2
    Clear_Errors = 3
    Cleanup = 4
    Get_Kommandorest = 5
    Prog_data = 6
    Prog_start = 7
    Prog_pause = 8
    Motion_Update = 9
    Set_Feed_Override = 10
    Get_State = 11
    Config = 12
    Read_IO = 13
    Write_IO = 14
    Init_Handrad = 15
    Read_Handrad = 16
    Spindleconfig = 17
    Watchdog = 18
    SPI_Transfer = 20
    TWI_Transfer = 21
    Index = 22
    Coolant = 24
    HR_Init = 25
    Get_EEProm = 26
    DBG_TEST = 28
    Read_Debug = 29
    Read_SN = 30
    Start_Bootloader = 31
End Enum
''' <summary>
''' Each member is a single bit, so members combine with Or. &amp;H80000000 is the negative Integer
''' -2147483648, the top bit. Without a Flags attribute, ToString of a combination prints a number.
''' </summary>
Public Enum EXECUTION_STATE
    ES_CONTINUOUS = &H80000000
    ES_USER_PRESENT = &H4
    ES_DISPLAY_REQUIRED = &H2
    ES_SYSTEM_REQUIRED = &H1
End Enum
Public Enum ToolLengthMode
    Man_Work
    Man_Free
    Man_Fixed
    Auto
End Enum
Public Enum RemeasureFrequency
    Never
    Session
    Prog
    Always
End Enum
Public Enum ToolLengthActive
    Always
    Manual
    Measurement
End Enum
Public Enum HardwareType As Byte
    None
    TA
    LP
    TB
    HW
End Enum
Public Enum Hardware
    None
    Caption_Hardware
    Klemmen_Adapter
    LPT_Adapter
    Caption_Calleza
    Nano
    Uno
    Mega
    Caption_GRBL
    G_08
    G_PWM
    G_Safe
    Caption_Ramps
    Ramps
    Ende
End Enum
''' <summary>
''' Each value is a position, and the gap to the next member gives its width. Status, Buffer_Free_L
''' and ERR take one position, INP_ERR through JOY_Z take two each, and TWI_Mode and TWI_Frame take
''' one. In StatusBlock64, Buffer_Free takes two, so everything from ERR on sits one higher (INP is
''' 5 here and 6 there).
''' </summary>
Public Enum StatusBlock
    Status = 0
    Buffer_Free_L = 1
    ERR = 2
    INP_ERR = 3
    INP = 5
    INP_HR = 7
    OVR_Feed = 9
    OVR_Spindle = 11
    JOY_X = 13
    JOY_Y = 15
    JOY_Z = 17
    TWI_Mode = 19
    TWI_Frame = 20
    TWI_Check = 21
End Enum
''' <summary>
''' TIME, FREQ and ADC01 to ADC07 continue in steps of two after TWI_Check, so ADC07 = 27 + 6 * 2 =
''' 39.
''' </summary>
Public Enum StatusBlock64
    Status = 0
    Buffer_Free = 1
    ERR = 3
    INP_ERR = 4
    INP = 6
    INP_HR = 8
    OVR_Feed = 10
    OVR_Spindle = 12
    JOY_X = 14
    JOY_Y = 16
    JOY_Z = 18
    TWI_Mode = 20
    TWI_Frame = 21
    TWI_Check = 22
    TIME = 23
    FREQ = 25
    ADC01 = 27
    ADC02 = 29
    ADC03 = 31
    ADC04 = 33
    ADC05 = 35
    ADC06 = 37
    ADC07 = 39
End Enum
Public Enum HardwareProgrammer As Byte
    INT
    ICE
    PTB
    HEX
End Enum
Public Enum InputDialogType
    OK
    PG
    YN
    UD
    TXT
    TXT_Multiline
    NG
End Enum
Public Enum InputType As Byte
    Unused
    Limit
    Limit_YL
    Limit_YR
    Probe
    Probe_TLS
    Fault
    OVR
    Spindle_Start
    CNC_Start
    Pause_Stop
    OK
    ATC_Unlocked
    ATC_Locked
    ATC_Tool_Inserted
    ATC_Cover
    TLS_Cover
    M_1
    M_2
    M_3
    M_4
    M_5
    M_6
    M_7
    M_8
    M_9
    M_10
    Other
End Enum
''' <summary>
''' None = -1 lies below the implicit run, which puts Dir_X at 0 and Unused at 17.
''' </summary>
Public Enum PinFunction
    None = -1
    Dir_X
    Dir_Y
    Dir_Z
    Step_X
    Step_Y
    Step_Z
    Spindle
    Output_1
    Output_2
    Output_3
    Output_4
    Output_5
    Output_6
    PWM
    Enable_H
    Enable_L
    Watchdog
    Unused
End Enum
Public Enum SerialFormat As Byte
    Off
    VHF
    ISEL_NCP
    Didras
End Enum
Public Enum PORT_REG As Byte
    DIR
    DIR_SET
    DIR_CLR
    OUT
    OUT_SET
    OUT_CLR
    INP
    PIN_CFG
End Enum
Public Enum RunState
    All
    None
    Manual
    Init
    Lock
End Enum
Public Enum ConfirmMode
    Yes
    No
    Auto
    Man
End Enum
''' <summary>
''' Values are explicit and out of declaration order: ID01 to ID04 are 6, 3, 2, 1, I01 to I16 count
''' down from 23 to 8, and IN01 to IN16 count up from 32 to 47. SCL to FRQ are 48 to 52 here but 25
''' to 29 in TST_OUT, so names shared with TST_OUT map to different numbers.
''' </summary>
Public Enum TST_IN As Byte
    ID01 = 6
    ID02 = 3
    ID03 = 2
    ID04 = 1
    I01 = 23
    I02 = 22
    I03 = 21
    I04 = 20
    I05 = 19
    I06 = 18
    I07 = 17
    I08 = 16
    I09 = 15
    I10 = 14
    I11 = 13
    I12 = 12
    I13 = 11
    I14 = 10
    I15 = 9
    I16 = 8
    HR_PWR = 24
    RUN = 30
    IN01 = 32
    IN02 = 33
    IN03 = 34
    IN04 = 35
    IN05 = 36
    IN06 = 37
    IN07 = 38
    IN08 = 39
    IN09 = 40
    IN10 = 41
    IN11 = 42
    IN12 = 43
    IN13 = 44
    IN14 = 45
    IN15 = 46
    IN16 = 47
    SCL = 48
    SDA = 49
    ENC_B = 50
    ENC_A = 51
    FRQ = 52
End Enum
''' <summary>
''' O01 to O08 count down from 7 to 0 and O09 to O16 count down from 15 to 8, so O03 = 7 - 2 = 5.
''' None = 255 is the largest Byte.
''' </summary>
Public Enum TST_OUT As Byte
    O01 = 7
    O02 = 6
    O03 = 5
    O04 = 4
    O05 = 3
    O06 = 2
    O07 = 1
    O08 = 0
    O09 = 15
    O10 = 14
    O11 = 13
    O12 = 12
    O13 = 11
    O14 = 10
    O15 = 9
    O16 = 8
    RR = 19
    RU = 20
    RI = 21
    RC = 22
    UD = 23
    SCL = 25
    SDA = 26
    ENC_B = 27
    ENC_A = 28
    FRQ = 29
    None = 255
End Enum
Public Enum TWI_CMD As Byte
    Normal = &H1
    Identify = &H3
End Enum
''' <summary>
''' The values are the signs +1, -1 and 0.
''' </summary>
Public Enum VerticalDirection
    U = 1
    D = -1
    N = 0
End Enum

''' <summary>
''' Declaration order differs from value order (V2500 = &amp;H83 comes before V4096 = &amp;H82).
''' Enum.GetValues sorts by value, so it yields V4096 first.
''' </summary>
Public Enum VREF As Byte
    V1024 = &H80
    V2048 = &H81
    V2500 = &H83
    V4096 = &H82
    VCC = &H85
    V_EXT = &H86
End Enum

Public Enum ToolOrientation As Byte
    XY_0
    Diagonal45
    Diagonal90
    Diagonal135
    AlongZ
End Enum
Public Enum Axis
    X
    Y
    Z
    A
    N
End Enum
Public Enum Alignment2
    L
    R
    Center2
    T
    B
    TL
    TC
    TR
    CL
    CR
    BL
    BC
    BR
End Enum
Public Enum MachiningMode
    None
    Selektieren
    Part
    Hole
    Engraving
    Carve
    Drill
    Circular_Pocket
    Thread_IR
    Thread_OR
    Thread_IL
    Thread_OL
    Rotationskörper
    Text
    Zero
    Order
    Tab
    Start
    Lead_In
    Overcut
    OBJ_Split
    T_Move
    T_Flip
    T_Scale
    T_Tile
    T_Stamp
    T_Ref
    Gehrung
    Dowel
    Paste
    STL_Select
    STL_Deselect
End Enum
Public Enum InputSource
    Free
    Key
    Btn
    Input
End Enum
Public Enum BorderEdge
    None
    LO
    LU
    RU
    RO
End Enum
Public Enum CalibrationAction
    CNC
    AT_XYZ
    AT_EA
    AT_IS
    AT_CR
    AT_CRA
    AT_CC
    AT_DC
    AT_Auto
    Surfacescan
    TLM
    LVL
End Enum
Public Enum ControlKind
    None
    EDT
    UD
    BTN
    CHK
End Enum
Public Enum DataDialogType
    Normal
    Tools
    Tools_Empty
    Paramset
    Fonts
    Ports
    Lng_Base
    Lng_User
    Lng_All
    Lengths
    Lengths_Ask
    LPT
    Feeds
    Encoders
    Presets
    ST_Presets
    Tool_Parametersatz
    Spandicke
    CNC_Outputs
    CNC_Inputs
    CNC_ADC_Inputs
End Enum
Public Enum DrawType
    None
    S
    D
End Enum
Public Enum TextEncoding
    ASCII
    UTF7
    UTF8
    UTF32
End Enum
Public Enum EdgePolicy As Byte
    Empty
    Blocked
    Pocket
    Rand
End Enum
Public Enum FileFormat
    ART
    CNC
    CSV
    Drawings
    DXF
    E12
    Calleza
    EXE
    PIC
    PP
    TL
    TXT
    SVG
    STL
    XML
    XYZ
    ZIP
    DAT
End Enum
''' <summary>
''' G_08, G_PWM, G_Safe and Ramps share names with Hardware but not values (G_08 is 3 here and 9
''' there), so converting between the two enums must go by name.
''' </summary>
Public Enum FirmwareVariant
    None
    E_328
    E_2560
    G_08
    G_PWM
    G_Safe
    E_328B
    E_328B_PB
    C_328
    C_328_PB
    Ramps
    AVR64DB
    LPT64DB
End Enum
''' <summary>
''' G00 and G01 carry the same four variants in the same order, so each G01 form is its G00 form
''' plus 5 (G00_Up = 3, G01_Up = 8). Likewise, each G03 form is its G02 form plus 3.
''' </summary>
Public Enum GCodeCommand As Byte
    GXX
    G00
    G00_Up_45
    G00_Up
    G00_Down_45
    G00_Down
    G01
    G01_Up_45
    G01_Up
    G01_Down_45
    G01_Down
    G02
    G02_Up
    G02_Down
    G03
    G03_Up
    G03_Down
    Pause
    Wait
    Spindle_On
    Spindle_Off
    Output_On
    Output_Off
    Tool_Change
    Empty
    None
    ''' <summary>
    ''' Lines from here on are drawn as command lines in _Code_List.
    ''' </summary>
    Message_To_Operator
End Enum
Public Enum HatchType
    Points
    Interlaced
    Lines
    Zigzag
    Wave
End Enum
''' <summary>
''' Ende = 13 is one past Gehrung. All = -1, though declared last, has the lowest value and lies
''' outside 0 to Ende.
''' </summary>
Public Enum ContourKind
    None
    Part
    Hole
    Engraving
    Drill
    Circular_Pocket
    Carve
    Thread
    STL_Selected_Area
    STL_Deselected_Area
    Text_Border
    Dowel
    Gehrung
    Ende
    All = -1
End Enum
''' <summary>
''' D_N = 1 to D_NW = 8 go clockwise in 45-degree steps. The consecutive groups put M1 at 26 and O1
''' at 36, and Ende = 54.
''' </summary>
Public Enum KeyCode
    Start
    D_N
    D_NE
    D_E
    D_SE
    D_S
    D_SW
    D_W
    D_NW
    D_UP
    D_DN
    F_UP
    F_DN
    S_UP
    S_DN
    KB_EN
    WLS
    CNC_Start
    Spindle_Start
    OK
    SS
    S1
    S2
    S3
    S4
    S5
    M1
    M2
    M3
    M4
    M5
    M6
    M7
    M8
    M9
    M10
    O1
    O2
    O3
    O4
    O5
    O6
    O7
    O8
    O9
    O10
    O11
    O12
    O13
    O14
    O15
    O16
    OVR
    Anhalten
    Ende
End Enum
Public Enum LeftCenterRight
    Left2
    Center2
    Right2
End Enum
Public Enum LayoutCellType
    TXT
    CHK
    PIC
End Enum
''' <summary>
''' Right, Direct and Left are -1, 0 and +1; Both through Outside continue from 2 to 5.
''' </summary>
Public Enum LeftRight
    Right = -1
    Direct = 0
    Left = 1
    Both = 2
    None = 3
    Inside = 4
    Outside = 5
End Enum
Public Enum LoadStatus
    OK
    Unknown
    Old
    Disabled
    Offline
End Enum
Public Enum OperationMode
    None
    Auto
    Manual
End Enum
Public Enum PocketKind
    Linear
    Linear_X
    Linear_Y
    Linear_XY
    Linear_YX
    Parallel
    Peel
    Peel_I
    Peel_O
    Halfpipe
End Enum
Public Enum PathMode
    DXF
    STL_FREI
    STL_BLOCK
    STL_PREVIEW
    SIM
    PIC
    Laserpic
    Rotationskörper
    None
End Enum
Public Enum PreviewOptimization
    None
    Normal
    Fast
    Complete
    Fast_Update
    Complete_Update
    Overlay
End Enum
Public Enum PointSnap
    None
    Auto
    Intersection
    Center
    Toolpath
    Gerade
    Linie
End Enum
Public Enum ReferenceFrom
    Von_Start
    Von_Ende
    An_Start
    An_Ende
    Auto
End Enum
Public Enum ApproachMode
    Direkt
    Anfahrbar
    Neben_Fertig
    Rest
End Enum
Public Enum SelectionScope
    OBJ
    DRW
    LAYER
    FILE
End Enum
Public Enum SensorKind As Byte
    R
    I
    U
    F
    Preset = 100
End Enum
Public Enum TextAlignment
    Left
    Center
    Right
    Justify
End Enum
Public Enum TextMode
    Start
    Edit
    Border
End Enum
Public Enum SearchSide
    Engraving
    Inside
    Outside
    Pocket_Inside
    Pocket_Outside
    Carve_Inside
    Carve_Outside
    Layer
End Enum
Public Enum ToolProperty
    None
    Edit
    Locked
    Type
    Suitability
    Number
    Name
    Comment
    Diameter
    Angle
    Tip_Dia
    Offset
    R_Edge
    H_Cut
    LOC
    Z_Shift
    Center_Dia
    Z_Wiggle
    TDH
    TDT
    TDD
    Flutes
    Dpp
    Plunge_Angle
    F
    Fz
    Rpm
    Dpp_F
    F_F
    Fz_F
    Rpm_F
    Dpp_D
    Peck
    Fz_D
    Rpm_D
    Stepover
    Step_Height
    Round_Tabs
    T_Stepover
    T_Width
    T_Osc
    Pitch
    IT_D1
    OT_D1
    IT_D2
    OT_D2
    TH_Starts
    TH_Finish
    Pierce_Time
    Lead_In
    Cool_Flood
    Cool_Mist
    Search
    Del
    In_Use
    Last
End Enum
Public Enum ToolType
    Normal
    Bohrer
    Radius
    Kugel
    Kegel
    Gravur
    Fase
    Profil
    Gewinde
    Laser
    T_Slot
    Obenunten
    Last
End Enum
''' <summary>
''' Implicit values run up to Dummy = 58. [Integer] is bracketed because Integer is a keyword, and
''' the brackets never become part of a name.
''' </summary>
Public Enum Unit2 As Byte
    None
    [µm]
    mm
    cm
    m
    mil
    Inch
    ft
    [µm_s]
    mm_s
    cm_s
    m_s
    [µm_min]
    mm_min
    cm_min
    m_min
    mil_s
    inch_s
    ft_s
    mil_min
    inch_min
    ft_min
    rpm
    Prozent
    Grad
    Int_Faktor
    Float_Faktor
    [Integer]
    Float_1
    Float_2
    Float_3
    Float_4
    [µs]
    ms
    s
    A
    mA
    V
    Bar
    M_Bar
    L_Min
    Celsius
    Ohm
    Hz
    pc
    pt
    px
    DPI
    Ask
    Length_DXF
    Length_STL
    Length
    Length_CNC
    Feed
    Feed_CNC
    Feed_Vc
    Spandicke
    Custom
    Dummy
End Enum
Public Enum ZeroStrategy
    Tile_XY
    Tile_R
End Enum

''' <summary>
''' Handrad is fixed at 5, so 3 and 4 have no name.
''' </summary>
Public Enum c_cnc_status As Byte
    MAN_Move
    CNC_Move
    [Pause]
    Handrad = &H5
End Enum
Public Enum ClipMode
    Rect
    Shape
    Mask
End Enum
Public Enum MotionPhase As Byte
    Move
    Accelerate
    Decelerate
End Enum
''' <summary>
''' Only Prog_Start is set, to 8; the rest follow on from it, so B = 13.
''' </summary>
Public Enum HandwheelButton As Byte
    Prog_Start = &H8
    Spindle_Start
    Stopp
    OK
    A
    B
End Enum
Public Enum PlungeMode
    None
    Edge
    Collect
    No_Auto_Back_Off
End Enum
Public Enum e_QR_Mode
    Drill
    Engrave
    Pocket
    Carve
End Enum
Public Enum e_cnc_error As Byte
    Reset
    Timeout
    Input
    Stepoverrun
End Enum
Public Enum SafeZone As Byte
    At_Zero
    Above_Zero
    Safe_Zero
    Zero_Safe
    Safe_First
    Above_Last
End Enum
Public Enum AtcLocation
    Back
    Front
    Left
    Right
End Enum
End Namespace
