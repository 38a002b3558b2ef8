/*
 * Provides three Val overloads that turn a string, an object or one character into a number,
 * returning zero instead of throwing when nothing parses.
 */
using System;
using System.Linq;
using System.Net.NetworkInformation;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace SharedStructures
{
    [Guid("1FC63673-5035-4F13-BA71-4CE9D8827E66")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComVisible(true)]
    internal class utils
    {
        // Partial re-implementation of VisualBasic.Val method
        // Original behavior:
        // Input: "24_2345"
        // Output: 24
        public static double Val(string expression)
        {
            if (expression == null) return 0.0;

            // Tries ever shorter prefixes and returns the longest one that parses in the current
            // culture. For example, "3.5kg" fails whole and as "3.5k", then "3.5" gives 3.5. An
            // empty string skips the loop and returns 0.
            for (int i = expression.Length; i > 0; i--)
            {
                if (double.TryParse(expression.Substring(0, i), out double result))
                    return result;
            }
            return 0.0;
        }

        // Partial re-implementation of VisualBasic.Val method
        // Original behavior for Object:
        // Try to get number from variable
        // Input: Any object that is of type number
        // Output: 4243
        public static double Val(object expression)
        {
            // Each test parses the object's ToString text, in this order: number, then boolean
            // (true gives -1, false gives 0), then date. A date yields only its day of the month,
            // so text naming a date on the 9th returns 9.
            if (expression == null) return 0.0;

            // Check if double
            if (double.TryParse(expression.ToString(), out double double_result))
                return double_result;

            // Check if boolean input
            if (bool.TryParse(expression.ToString(), out bool bool_result))
                return bool_result ? -1 : 0;

            // Check if datetime
            if (DateTime.TryParse(expression.ToString(), out DateTime datetime_result))
                return datetime_result.Day;
            
            return 0.0;
        }

        // original implementation
        // '      VB.Character("123456").ToString()
        // '      Returns: "1"
        public static int Val(Char expression)
        {
            // Only the ten digit characters parse, so '7' gives 7, while '-' or 'x' gives 0.
            if (int.TryParse(expression.ToString(), out int result))
                return result;

            return 0;
        }

    }
}
