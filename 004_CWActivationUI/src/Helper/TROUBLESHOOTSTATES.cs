/*
 * Four states; NOTYETSTARTED comes first, so it is the default value (zero).
 */
namespace CWActivationUI.Helper
{
    public enum TROUBLESHOOTSTATES
    {
        NOTYETSTARTED, WORKING, SUCCESS, FAILURE,
    };
}
