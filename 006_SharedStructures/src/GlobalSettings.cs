/*
 * Holds process-wide configuration as static fields, with no methods. sysOption carries license
 * values, module availability switches and integration choices. sysSettings carries
 * database-backed scheduling, rounding, pricing and markup settings. Because every member is
 * static, all readers in the process share one copy, and a change made anywhere is seen everywhere
 * at once. No code here reads or writes these fields, so each keeps the initializer value shown
 * until some caller assigns it, and anything read before then is a default.
 */
using Newtonsoft.Json;
using System;
using System.Data.SQLite;
using System.Drawing;
using System.Net.NetworkInformation;

namespace SharedStructures
{
    /// <summary>
    /// These are configuration variables that are saved in an encrypted license file.
    /// Different instances of the program can run differnt systems.
    /// </summary>
    public class sysOption
    {
        #region Private Vars
        #endregion 
        #region Public Vars
        /// <summary>
        /// Every member of sysOption is static, so creating a sysOption instance adds no state of
        /// its own, and all instances and callers see the same values.
        /// </summary>
        [JsonProperty]
        public static long exp = 0;
        [JsonProperty]
        public static string encLicense = "";
        [JsonProperty]
        public static long generationDate = 0;
        [JsonProperty]
        public static int oemID = 0;

        /// <summary>
        /// eUsers and cUsers start at zero. userSettings declares its own EUsers and CUsers, and
        /// nothing in this code copies values between the two pairs.
        /// </summary>
        [JsonProperty]
        public static int eUsers = 0;
        [JsonProperty]
        public static int cUsers = 0;
        [JsonProperty]
        public static string oemTitle = "";
        [JsonProperty]
        public static string oemKeyList = "";

        /// <summary>
        /// The customer and company text fields all start as empty strings rather than null, so
        /// string operations on them need no null check unless a caller later assigns null.
        /// </summary>
        [JsonProperty]
        public static string customerID = "";
        [JsonProperty]
        public static string customerName = "";
        [JsonProperty]
        public static string customerAddress1 = "";
        [JsonProperty]
        public static string customerAddress2 = "";
        [JsonProperty]
        public static string customerAddress3 = "";
        [JsonProperty]
        public static string customerCity = "";
        [JsonProperty]
        public static string customerState = "";
        [JsonProperty]
        public static string customerZip = "";
        [JsonProperty]
        public static string customerPhone = "";
        [JsonProperty]
        public static string customerFax = "";
        [JsonProperty]
        public static string customerWebsite = "";
        [JsonProperty]
        public static string email = "";
        [JsonProperty]
        public static string companyName = "";

        /// <summary>
        /// Kept as plain text and never normalized here, so comparing it with another address
        /// string depends on both using the same separators and letter case.
        /// </summary>
        [JsonProperty]
        public static string macAddress = "";
        #endregion
        #region Module Availability
        /// <summary>
        /// The first five module switches default to true and every switch from importExport onward
        /// defaults to false, so until a caller assigns them only those five read true.
        /// </summary>
        [JsonProperty]
        public static bool mainSystem = true;
        [JsonProperty]
        public static bool singleBOM = true;
        [JsonProperty]
        public static bool multiBOM = true;
        [JsonProperty]
        public static bool matLib = true;
        [JsonProperty]
        public static bool customReports = true;
        [JsonProperty]
        public static bool importExport = false;
        [JsonProperty]
        public static bool networkLicense = false;
        /// <summary>
        /// oemIcon and oemLogo hold System.Drawing objects and start null, so any code that draws
        /// them must allow for the null case.
        /// </summary>
        [JsonProperty]
        public static Icon oemIcon;
        [JsonProperty]
        public static Image oemLogo;
        [JsonProperty]
        public static Exception exception;
        /// <summary>
        /// Each module switch from here on starts false and is independent of the others; nothing
        /// here enforces any combination of them.
        /// </summary>
        [JsonProperty]
        public static bool Acme = false;
        [JsonProperty]
        public static bool Boring = false;
        [JsonProperty]
        public static bool BoringBar = false;
        [JsonProperty]
        public static bool Bridgeport = false;
        [JsonProperty]
        public static bool Broaching = false;
        [JsonProperty]
        public static bool BrowneAndSharpe = false;
        [JsonProperty]
        public static bool CenterlessGrind = false;
        [JsonProperty]
        public static bool CNCTurning = false;
        [JsonProperty]
        public static bool Conomatic = false;
        [JsonProperty]
        public static bool CylindricalGrind = false;
        [JsonProperty]
        public static bool Davenport = false;
        [JsonProperty]
        public static bool DrillPress = false;
        [JsonProperty]
        public static bool EDM = false;
        [JsonProperty]
        public static bool Excel = false;
        [JsonProperty]
        public static bool GearHobbing = false;
        [JsonProperty]
        public static bool GearShaping = false;
        [JsonProperty]
        public static bool GearShaving = false;
        [JsonProperty]
        public static bool Gildemeister = false;
        [JsonProperty]
        public static bool Greenlee = false;
        [JsonProperty]
        public static bool GunDrill = false;
        [JsonProperty]
        public static bool HandFab = false;
        [JsonProperty]
        public static bool Hardinge = false;
        [JsonProperty]
        public static bool Honing = false;
        [JsonProperty]
        public static bool IndexGB = false;
        [JsonProperty]
        public static bool IndexMS = false;
        [JsonProperty]
        public static bool Inspection = false;
        [JsonProperty]
        public static bool JumpShear = false;
        [JsonProperty]
        public static bool Lap = false;
        [JsonProperty]
        public static bool Laser = false;
        [JsonProperty]
        public static bool MachiningCenter = false;
        [JsonProperty]
        public static bool ManualLathe = false;
        [JsonProperty]
        public static bool NewBritain = false;
        [JsonProperty]
        public static bool Nibbling = false;
        [JsonProperty]
        public static bool Oxyfuel = false;
        [JsonProperty]
        public static bool Painting = false;
        [JsonProperty]
        public static bool Plasma = false;
        [JsonProperty]
        public static bool PowerShear = false;
        [JsonProperty]
        public static bool PressBrake = false;
        [JsonProperty]
        public static bool PunchPressPrimary = false;
        [JsonProperty]
        public static bool PunchPressSecondary = false;
        [JsonProperty]
        public static bool ReciprocalGrind = false;
        [JsonProperty]
        public static bool RotaryGrind = false;
        [JsonProperty]
        public static bool RotaryTransfer = false;
        [JsonProperty]
        public static bool Sawing = false;
        [JsonProperty]
        public static bool SingleStationPunch = false;
        [JsonProperty]
        public static bool Spreadsheet = false;
        [JsonProperty]
        public static bool Stamping = false;
        [JsonProperty]
        public static bool Standards = false;
        [JsonProperty]
        public static bool Straightening = false;
        [JsonProperty]
        public static bool SwissCAM = false;
        [JsonProperty]
        public static bool SwissCNC = false;
        [JsonProperty]
        public static bool ThreadTap = false;
        [JsonProperty]
        public static bool Tornsas = false;
        [JsonProperty]
        public static bool TurretPunch = false;
        [JsonProperty]
        public static bool TurretPunchLaser = false;
        [JsonProperty]
        public static bool TurretPunchPlasma = false;
        [JsonProperty]
        public static bool UniversalMill = false;
        [JsonProperty]
        public static bool WarnerSwasey = false;
        [JsonProperty]
        public static bool Waterjet = false;
        [JsonProperty]
        public static bool Welding = false;
        [JsonProperty]
        public static bool Wickman = false;
        [JsonProperty]
        public static bool bobMill = false;
        [JsonProperty]
        public static bool bobLathe = false;
        [JsonProperty]
        public static bool bobTM = false;
        #endregion

        #region Integration Type
        /// <summary>
        /// iNone is the only integration flag that starts true. The flags are independent bools,
        /// and nothing here keeps exactly one of them set, so a caller choosing an integration must
        /// clear iNone and any other flag itself.
        /// </summary>
        [JsonProperty]
        public static bool iNone = true;
        [JsonProperty]
        public static bool iE2 = false;
        [JsonProperty]
        public static bool iEstiTrack = false;
        [JsonProperty]
        public static bool iGlobalShop = false;
        [JsonProperty]
        public static bool iJobBOSS = false;
        [JsonProperty]
        public static bool iM1 = false;
        [JsonProperty]
        public static bool iRealTrac = false;
        [JsonProperty]
        public static bool iVistaVantage = false;
        [JsonProperty]
        public static bool iVisualMfg = false;
        [JsonProperty]
        public static bool iProfitKey = false;
        [JsonProperty]
        public static bool iQuickBooks = false;
        /// <summary>
        /// These settings go with the flag above and start as empty strings and zero. The path is
        /// only text and is not checked for existence here.
        /// </summary>
        [JsonProperty]
        public static string iQuickBooksFilePath = "";
        [JsonProperty]
        public static int iQuickBooksOpenMode = 0;
        [JsonProperty]
        public static string iQuickBooksItemName = "";
        [JsonProperty]
        public static string iQuickBooksItemID = "";
        #endregion
    }
    /// <summary>
    /// These are the settings that are stored in the database
    /// </summary>
    /// 
    public static class sysSettings
    {
        #region Public Variables
        #region Integration
        /// <summary>
        /// A single integer selector, separate from the boolean integration flags in sysOption; no
        /// code here maps one onto the other.
        /// </summary>
        public static int vendorIntegration = 0;
        #endregion
        public static bool dataExport = false;
        public static bool siteLicense = false;
        public static bool reportDesigner = false;
        /// <summary>
        /// A plain string, so comparing versions means comparing text, and ordinal order puts
        /// "V10.0" before "V2.0".
        /// </summary>
        public static string appVersion = "V2.0";
        /// <summary>
        /// The three day counts are doubles, so fractional days such as 0.5 can be stored; all
        /// start at zero.
        /// </summary>
        public static double frontEndDays = 0.0;
        public static double backEndDays = 0.0;
        public static double outsideServiceDays = 0.0;
        /// <summary>
        /// The log name is held as three separate parts that start empty and zero; nothing here
        /// joins them or advances the counter.
        /// </summary>
        public static string logNamePrefix = "";
        public static int logCounter = 0;
        public static string logNamePostfix = "";
        /// <summary>
        /// Both start at zero, so any calculation that divides by hours per day or days per week
        /// must guard against an unassigned value.
        /// </summary>
        public static int workingHrsDay = 0;
        public static int workingDaysWeek = 0;
        /// <summary>
        /// Fixed at four elements, indices 0 to 3, all zero until assigned; writing at index 4
        /// throws IndexOutOfRangeException.
        /// </summary>
        public static int[] reportProdHours = new int[4];
        public static int pricingDecimals = 2;
        public static int quoteDecimals = 2;
        public static int significantDecimals = 4;
        public static int pricingQuantity = 4;
        /// <summary>
        /// Four string slots that start as null, not empty, because a new string array is filled
        /// with null, so readers must handle null entries until each one is assigned.
        /// </summary>
        public static string[] matCharge = new string[4];
        public static int displayLRQuantities = 0;
        /// <summary>
        /// Profit and the markup values are ints, so only whole numbers can be stored; all start at
        /// zero.
        /// </summary>
        public static int profit = 0;
        public static int materialMarkup = 0;
        public static int purchasedPartMarkup = 0;
        public static int directBuyMarkup = 0;
        public static int SGAMarkup = 0;
        public static int pricingMethodID = 0;
        /// <summary>
        /// The scrap values are doubles starting at zero, unlike the whole-number markups above.
        /// </summary>
        public static double materialScrap = 0.0;
        public static double scrapRecovery = 0.0;
        /// <summary>
        /// These two switches are ints rather than bools and start at zero; nothing here limits
        /// them to 0 and 1.
        /// </summary>
        public static int applyLaborScrapToCosts = 0;
        public static int setLaborScrapToExtraMaterial = 0;
        public static int stockShapeID = 0;
        public static int pricingUnitID = 0;
        public static int emailSystemID = 0;
        public static string emailServerName = "";
        public static string emailServerUsername = "";
        public static string emailServerPassword = "";
        public static int formDesignerID = 0;
        /// <summary>
        /// Three parallel groups of ten switches follow: the plain names, the _SGA names and the
        /// _Rep names, each covering the same ten categories in the same order. All start true, so
        /// every category is included in each group until a caller clears it. Adding a category
        /// means adding it to all three groups.
        /// </summary>
        public static bool MarkupMaterial = true;
        public static bool MarkupEng = true;
        public static bool MarkupLabor = true;
        public static bool MarkupTooling = true;
        public static bool MarkupBuys = true;
        public static bool MarkupMfg = true;
        public static bool MarkupPur = true;
        public static bool MarkupStandards = true;
        public static bool MarkupCapital = true;
        public static bool MarkupOS = true;
        public static bool MarkupMaterial_SGA = true;
        public static bool MarkupEng_SGA = true;
        public static bool MarkupLabor_SGA = true;
        public static bool MarkupTooling_SGA = true;
        public static bool MarkupBuys_SGA = true;
        public static bool MarkupMfg_SGA = true;
        public static bool MarkupPur_SGA = true;
        public static bool MarkupStandards_SGA = true;
        public static bool MarkupCapital_SGA = true;
        public static bool MarkupOS_SGA = true;
        public static bool MarkupMaterial_Rep = true;
        public static bool MarkupEng_Rep = true;
        public static bool MarkupLabor_Rep = true;
        public static bool MarkupTooling_Rep = true;
        public static bool MarkupBuys_Rep = true;
        public static bool MarkupMfg_Rep = true;
        public static bool MarkupPur_Rep = true;
        public static bool MarkupStandards_Rep = true;
        public static bool MarkupCapital_Rep = true;
        public static bool MarkupOS_Rep = true;
        #endregion
    }
}
