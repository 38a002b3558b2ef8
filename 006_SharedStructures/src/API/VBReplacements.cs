/*
 * Removes every non-digit character from the input's text, so "12.5 mm" yields "125".
 */
using System.Text.RegularExpressions;

namespace SharedStructures.API
{
    class VBReplacements
    {
        public static string Val(object input)
        {
           
            return Regex.Replace(input.ToString(), "[^\\d]+", string.Empty);
        }
    }
}
