/*
 * Returns the first substring that matches pat plus any adjoining word characters, or an empty
 * string if nothing matches.
 */
using System.Text.RegularExpressions;

namespace ccm
{
    class MatchStream
    {
        public string exec(string pat, string str)
        {
            Regex reg = new Regex(@"\w*" + pat + @"\w*");
            Match match = reg.Match(str);

            return match.Value;
        }

    }
}
