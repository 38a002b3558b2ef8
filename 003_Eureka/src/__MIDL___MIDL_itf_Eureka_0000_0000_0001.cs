/*
 * One integer enum holds several separate groups of constants, told apart only by member prefix:
 * eprot, elevel and eprog codes, ecmd command numbers, eicon numbers, eUNITS length units and cam_
 * entries. All the groups share a single type, so their numbers overlap freely. A value of this
 * enum therefore does not say which group it came from, and code must compare it against members
 * of the group it expects.
 */
namespace Eureka {
    public enum __MIDL___MIDL_itf_Eureka_0000_0000_0001 {
        
        /// <summary>
        /// The eprot members are 1, 2 and 4, which are separate bits, but the enum has no Flags
        /// attribute, so a combination such as eprotHARDDISK | eprotDK2 = 3 prints and compares as
        /// elevelDEMO.
        /// </summary>
        eprotHARDDISK = 1,
        
        eprotDK2 = 2,
        
        eprotDEMO = 4,
        
        /// <summary>
        /// Zero is shared by elevelLITE, eprogISO, every ecmd and eicon member set to 0, eUNITS_MM
        /// and cam_PTC. It is also the default of the enum, so a field that was never assigned
        /// equals every one of them.
        /// </summary>
        elevelLITE = 0,
        
        elevelSTANDARD = 1,
        
        elevelPRO = 2,
        
        elevelDEMO = 3,
        
        eprogISO = 0,
        
        eprogAPT = 1,
        
        /// <summary>
        /// A C# switch over this type cannot hold two case labels with the same number, so members
        /// such as ecmdEXIT and ecmdHELP, both 0, cannot appear as cases in one switch.
        /// </summary>
        ecmdOPEN_PROJECT = 35784,
        
        ecmdNEW_PROJECT = 35783,
        
        ecmdSAVE_PROJECT = 35785,
        
        ecmdSAVE_PROJECT_AS = 0,
        
        ecmdEXIT = 0,
        
        ecmdZOOM_ALL = 35775,
        
        ecmdTOP_VIEW = 35778,
        
        ecmdLEFT_VIEW = 35776,
        
        ecmdRIGHT_VIEW = 36832,
        
        ecmdBOTTOM_VIEW = 36831,
        
        ecmdFRONT_VIEW = 35777,
        
        ecmdREAR_VIEW = 36830,
        
        ecmdZOOM_WINDOW = 35774,
        
        ecmdVIEW_SETTINGS = 0,
        
        ecmdVIEW_ORTHOGRAPHIC = 36835,
        
        ecmdEDIT_UNDO = 0,
        
        ecmdEDIT_REDO = 0,
        
        ecmdEDIT_FIND = 0,
        
        ecmdEDIT_CUT = 0,
        
        ecmdEDIT_COPY = 0,
        
        ecmdEDIT_PASTE = 0,
        
        ecmdSIMULATE_ALL = 35780,
        
        ecmdSIMULATE_LINE = 35779,
        
        ecmdSIMULATE_UNTIL_PROCEDURE_END = 0,
        
        ecmdSIMULATE_LINE_OR_PROCEDURE = 0,
        
        ecmdSIMULATE_WITHOUT_MATERIAL_REMOVAL = 36055,
        
        ecmdRESTART_SIMULATION = 35781,
        
        ecmdBREAK_SIMULATION = 35782,
        
        ecmdTERMINATE_SIMULATION = 36816,
        
        ecmdOPEN_TOOLTRACES_DIALOG = 0,
        
        ecmdOPEN_MACHINING_SETTINGS_DIALOG = 0,
        
        ecmdOPEN_EUREKA_OPTIONS_DIALOG = 0,
        
        ecmdHELP = 0,
        
        ecmdPRODUCT_INFO = 0,
        
        ecmdLOAD_PROGRAM = 35786,
        
        ecmdSAVE_PROGRAM = 35852,
        
        ecmdSAVE_PROGRAM_AS = 36003,
        
        ecmdSAVE_ALL_PROGRAMS = 36002,
        
        ecmdSAVE_TOOL_DATABASES = 36981,
        
        ecmdTOGGLE_COLLISION_DETECTION = 35793,
        
        ecmdTOGGLE_VIRTUAL_CAMERA = 35773,
        
        ecmdTOGGLE_TOOL_TRACES = 36829,
        
        ecmdTOGGLE_CONTROLLER_BAR = 35792,
        
        ecmdTOGGLE_KINEMATIC_BAR = 35790,
        
        ecmdTOGGLE_LOG_BAR = 35791,
        
        ecmdCTRL_EDIT_TOOLS = 34000,
        
        ecmdCTRL_EDIT_MACRO_LIST = 34100,
        
        ecmdCTRL_EDIT_AXES_PARAMS = 34200,
        
        ecmdCTRL_SHOW_STATUS = 34400,
        
        ecmdCTRL_SHOW_PROGRAM = 34300,
        
        ecmdCTRL_SHOW_MDI = 34800,
        
        ecmdCTRL_SHOW_JOG = 34900,
        
        /// <summary>
        /// ecmdCTRL_SELECT_PROGRAM has the same number as ecmdLOAD_PROGRAM, 35786, and
        /// Enum.ToString returns only one name for such a value, so logs may show either name.
        /// </summary>
        ecmdCTRL_SELECT_PROGRAM = 35786,
        
        eiconNEW_PROJECT = 178,
        
        eiconOPEN_PROJECT = 179,
        
        eiconSAVE_PROJECT = 180,
        
        eiconZOOM_ALL = 144,
        
        eiconTOP_VIEW = 143,
        
        eiconLEFT_VIEW = 142,
        
        eiconRIGHT_VIEW = 0,
        
        eiconBOTTOM_VIEW = 0,
        
        eiconFRONT_VIEW = 141,
        
        eiconREAR_VIEW = 0,
        
        eiconZOOM_WINDOW = 145,
        
        eiconVIEW_SETTINGS = 0,
        
        eiconTOGGLE_VIRTUAL_CAMERA = 140,
        
        eiconSIMULATE_ALL = 161,
        
        eiconSIMULATE_LINE = 160,
        
        eiconSIMULATE_UNTIL_PROCEDURE_END = 0,
        
        eiconSIMULATE_LINE_OR_PROCEDURE = 0,
        
        eiconSIMULATE_WITHOUT_MATERIAL_REMOVAL = 36055,
        
        eiconRESTART_SIMULATION = 163,
        
        eiconBREAK_SIMULATION = 539,
        
        eiconTERMINATE_SIMULATION = 538,
        
        eiconTOGGLE_COLLISION_DETECTION = 181,
        
        eiconTOGGLE_TOOL_TRACES = 542,
        
        eiconTOGGLE_CONTROLLER_BAR = 507,
        
        eiconTOGGLE_KINEMATIC_BAR = 509,
        
        eiconTOGGLE_LOG_BAR = 508,
        
        eUNITS_MM = 0,
        
        eUNITS_INCHES = 1,
        
        cam_PTC = 0,
        
        cam_CATIA = 1,
        
        cam_ALPHACAM = 2,
        
        cam_VX = 3,
        
        cam_SURFCAM = 4,
        
        cam_STRATEGIST = 5,
        
        cam_TEBIS = 6,
    }
}
