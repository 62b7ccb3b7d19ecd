/*
 * Contract for code that receives each group code and its string value, together with the DXFParse
 * run it belongs to.
 */
namespace BrariMex
{
    internal interface ISectionParser
    {
        void ParseGroupCode(DXFParse parse, int groupcode, string value);
    }
}
