/*
 * Groups fixed identifiers as string constants; being const, each value is compiled into every
 * caller, so changing one requires rebuilding callers.
 */
namespace CWActivationUI.Helper
{
    static class ChmHelpConstants
    {
        public const string IDH_CAMWORKS_PRODUCT_ACTIVATION = "1016";
        /// <summary>
        /// Values need not follow declaration order: SHOW_LICENSES is 1017 while REACTIVATE_LICENSE
        /// is 1018.
        /// </summary>
        public const string IDH_REACTIVATE_LICENSE = "1018";
        public const string IDH_SHOW_LICENSES = "1017";
        public const string IDH_DEACTIVATE_LICENSE = "1019";
        public const string IDH_PRODUCT_DEACTIVATION_MANUAL = "1020";
        public const string IDH_PRODUCT_REACTIVATION_MANUAL = "1021";
        public const string IDH_PRODUCT_ACTIVATION_MANUAL = "1022";
    }
}
