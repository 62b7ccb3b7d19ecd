/*
 * Maps short command codes to numeric command ids and, for some codes, to tool names. The
 * constructor fills an ordered list of CommandRec entries through Add. FindIDByCmdName and
 * FindToolNameDByCmdName then scan that list from the start, upper-casing the query first so the
 * caller's letter case does not matter. Neither lookup throws on a miss: the id lookup returns 0
 * and the tool lookup returns an empty string.
 */
using System;

using System.Collections.Generic;
using System.Windows.Forms;

namespace lorrira
{
  /// <summary>
  /// CommandMgr: Table of commands for CAD operations.
  /// </summary>
  /// 

  // Command used when functions are invoked programmatically.
  [Serializable]
  public class CommandRec
  {
    /// <summary>
    /// A default record has id 0 and empty names, the same values the lookups return for "not
    /// found".
    /// </summary>
    public CommandRec()
    {
      Init(0, "", "");
    }

    /// <summary>
    /// Init overwrites all three fields, whereas Add assigns them directly on a fresh record.
    /// </summary>
    public void Init(int ID, String CmdName, String ToolName)
    {
      m_ID = ID;
      m_CmdName = CmdName;
      m_ToolName = ToolName;
    }

    /// <summary>
    /// Id 0 doubles as the not-found result of FindIDByCmdName, so a record stored with id 0 could
    /// not be told apart from a miss.
    /// </summary>
    public int m_ID;
    /// <summary>
    /// The lookups compare this with Equals against an upper-cased query, so a name stored with
    /// lowercase letters would never match.
    /// </summary>
    public String m_CmdName;
    /// <summary>
    /// An empty string means the command has no tool, and FindToolNameDByCmdName skips such
    /// entries.
    /// </summary>
    public String m_ToolName;
  }

  // Command Manager.
  [Serializable]
  public class CommandMgr
  {
    #region Construction
    public CommandMgr()
    {
      // The list must exist before the first Add call below, since Add appends to it.
      m_CmdList = new List<CommandRec>();

      // And arrays of commands.
      this.Add(2120, "LI", "ToolLine");

      this.Add(2192, "RE", "ToolRectangle");
      this.Add(2181, "PO", "ToolPoint");
      // Commands added without a tool name get "" through the two-argument Add, so they resolve to
      // an id but not to a tool.
      this.Add(2002, "AH");
      this.Add(2003, "AV");
      this.Add(2021, "BU");
      this.Add(2022, "BD");
      this.Add(2023, "BL");
      this.Add(2024, "BT");
      this.Add(2030, "CA");
      this.Add(2032, "CH");
      this.Add(1072, "CT");
      this.Add(2034, "CP");
      this.Add(2050, "DC");
      this.Add(2052, "DS");
      this.Add(2053, "DT");
      this.Add(2054, "DX");
      this.Add(2055, "DD");
      this.Add(2080, "FA");
      this.Add(2081, "FC");
      this.Add(2082, "FD");
      this.Add(2083, "FH");
      this.Add(2084, "FM");
      this.Add(2085, "FN");
      this.Add(2086, "FO");
      this.Add(2087, "FP");
      this.Add(2088, "FS");
      this.Add(2089, "FV");
      this.Add(2090, "FX");
      this.Add(2091, "FT");
      this.Add(2101, "GX");
      this.Add(2110, "IN");
      this.Add(2124, "LM");
      this.Add(2121, "LP");
      this.Add(2122, "LY");
      this.Add(2131, "MD");
      this.Add(2134, "MO");
      this.Add(2150, "NT");
      this.Add(2160, "OF");
      this.Add(2161, "OI");
      this.Add(2162, "OM");


      this.Add(2163, "OO");


      this.Add(2165, "OT");
      this.Add(2190, "RA");
      this.Add(2193, "RL");
      this.Add(2196, "RR");
      this.Add(2197, "RS");
      this.Add(2198, "RU");
      this.Add(2199, "RV");
      this.Add(2210, "SA");
      this.Add(2211, "SB");
      this.Add(2212, "SC");
      this.Add(2213, "SE");
      this.Add(2214, "SF");
      this.Add(2215, "SG");
      this.Add(2217, "SJ");
      this.Add(2218, "SK");
      this.Add(2219, "SL");
      this.Add(2223, "SS");
      this.Add(2225, "SU");
      this.Add(2226, "SV");
      this.Add(2227, "SW");
      this.Add(2230, "SQ");
      this.Add(2228, "SY");
      this.Add(2231, "S2");
      this.Add(2240, "TD");
      this.Add(2241, "TE");
      this.Add(2242, "TM");
      this.Add(2243, "TP");
      this.Add(2244, "TR");
      this.Add(2260, "UA");
      this.Add(2057, "DA");
      this.Add(2130, "MA", "ToolMeasureAngle");
      this.Add(2136, "MS", "ToolMeasureDistance");
      this.Add(2138, "MX", "ToolMeasureXY");
      this.Add(2191, "RD", "ToolZoomRedraw");
      this.Add(2270, "ZA", "ToolZoomAll");
      this.Add(2271, "ZI", "ToolZoomIn");
      this.Add(2272, "ZO", "ToolZoomOut");
      this.Add(2274, "ZP", "ToolZoomPrevious");
      this.Add(2277, "ZS", "ToolZoomZelected");
      this.Add(2273, "ZW", "ToolZoomWindow");
      this.Add(2275, "ZM", "ToolZoomMarker");
      this.Add(2180, "PA", "ToolPan");
      this.Add(2005, "AP", "ToolAutoPan");
      this.Add(2040, "CL", "ToolPolyline");
      this.Add(2182, "PS", "ToolSymbol");
      this.Add(2025, "BI", "ToolBitmap");
      this.Add(2033, "CI", "ToolCircle");
      this.Add(2031, "CC", "ToolCurve");

      this.Add(2245, "T1", "ToolTiltPlus");
      this.Add(2246, "T2", "ToolTiltMinus");
      this.Add(2020, "BR", "ToolBreak");
      this.Add(2004, "AR", "ToolArc");
      // "TR" is already registered as 2244 above, so the id lookup returns 2244; the tool name
      // lookup skips entries without a tool and finds this one.
      this.Add(2247, "TR", "ToolTrim");
      this.Add(2072, "XT", "ToolExtend");
      this.Add(2039, "CV", "ToolParabola");
      this.Add(2100, "GP", "ToolGroup");
      this.Add(2001, "AL", "ToolAlign");
      this.Add(2037, "C1", "ToolCBCopy");
      this.Add(2036, "C2", "ToolCBCut");
      this.Add(2229, "SZ", "ToolScale");
      this.Add(2133, "MI", "ToolMirror");
      this.Add(2123, "LX", "ToolLinDim");
      this.Add(2102, "G1", "ToolGuideLine");
      this.Add(2056, "G2", "ToolDeleteGuideLine");
      this.Add(2220, "SM", "ToolSnapMidPoint");
      this.Add(2216, "SI", "ToolSnapIntersection");
      this.Add(2221, "SO", "ToolSnapObject");
      this.Add(2222, "SP", "ToolSnapPerpendicular");
      this.Add(2194, "RO", "ToolRotate");
      this.Add(2195, "RN", "ToolFillet");
      this.Add(2224, "ST", "ToolStretch");
      this.Add(2139, "MV", "ToolMove");
      this.Add(2135, "MP", "ToolMovePoint");
      this.Add(2070, "ER", "ToolErase");
      this.Add(2035, "CO", "ToolCopy");
      this.Add(2041, "RC", "ToolRadialCopy");
      this.Add(2071, "EX", "ToolExplode");
      this.Add(2137, "MT", "ToolChamfer");
      this.Add(2164, "OP", "ToolObjectInfo");
      this.Add(2235, "X1", "ToolSymbolCreateSorted");
    }
    #endregion
    public void Add(int ID, String CmdName)
    {
      // This overload passes an empty string rather than null, which matches the m_ToolName != ""
      // check in the tool lookup.
      Add(ID, CmdName, "");
    }
    public void Add(int ID, String CmdName, String ToolName)
    {
      CommandRec CR = new CommandRec();
      CR.m_ID = ID;
      CR.m_CmdName = CmdName;
      CR.m_ToolName = ToolName;
      // Order matters: lookups take the first match (the tool-name lookup the first with a tool), so
      // appending never overrides an earlier match with the same name.
      m_CmdList.Add(CR); // Append to end.
    }

    /// <summary>
    /// A linear scan that returns the first match. For example, "li" is upper-cased to "LI",
    /// matches the first entry and returns 2120, and "TR" returns 2244, not 2247. A null argument
    /// throws on ToUpper.
    /// </summary>
    public int FindIDByCmdName(String CmdNameIn)
    {
      String CmdName = CmdNameIn.ToUpper();
      foreach (CommandRec CR in m_CmdList)
      {
        if (CR.m_CmdName.Equals(CmdName))
        {
          return CR.m_ID;
        }
      }
      return 0; // Not found.
    }

    // Find a tool name based on the command name in the CmdList.
    public String FindToolNameDByCmdName(String CmdName)
    {
      // Upper-casing lets "tr" match "TR". The first "TR" record (2244) has an empty tool and is
      // skipped, so the result is "ToolTrim".
      CmdName = CmdName.ToUpper();
      String Result = "";
      foreach (CommandRec CR in m_CmdList)
      {
        if (CR.m_CmdName.Equals(CmdName) && CR.m_ToolName != "")
        {
          return CR.m_ToolName;
        }
      }
      // This is reached when no record with that name has a tool, e.g. "AH" yields "".
      return Result;
    }

    #region SymbolTable
    /// <summary>
    /// Insertion order decides which of several records with the same command name each lookup
    /// returns.
    /// </summary>
    private List<CommandRec> m_CmdList;
    #endregion
  }
}
