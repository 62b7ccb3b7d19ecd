/*
 * Holds integer identifiers for the program's drawing tools and commands as compile-time
 * constants, together with a start and an end value that bound the tool command range.
 */
namespace lorrira
{
    public class Defines
    {
        /// <summary>
        /// Most tool identifiers sit between these bounds, and CMD_TOOLEND leaves room above the
        /// highest value in use, 2277.
        /// </summary>
        public const int CMD_TOOLSTART = 2000;
        public const int CMD_TOOLEND = 2500;

        /// <summary>
        /// Identifiers are grouped in blocks that start at round values, roughly one block per
        /// leading letter of the name (2001 for A, 2020 for B, 2030 for C, and so on up to 2270 for
        /// Z), with gaps between the blocks.
        /// </summary>
        public const int CMD_AlignTool = 2001;
        public const int CMD_AHTool = 2002;
        public const int CMD_AVTool = 2003;
        public const int CMD_ArcTool = 2004;
        public const int CMD_AutoPanTool = 2005;
        public const int CMD_BreakTool = 2020;

        /* Bump commands */
        public const int CMD_BumpUp = 2021;
        public const int CMD_BumpDown = 2022;
        public const int CMD_BumpLeft = 2023;
        public const int CMD_BumpRight = 2024;

        public const int CMD_BitmapTool = 2025;
        public const int CMD_CATool = 2030;
        public const int CMD_CCTool = 2031;
        public const int CMD_CHTool = 2032;
        public const int CMD_CTTool = 1072;
        public const int CMD_CircleTool = 2033;

        public const int CMD_ConstructionPoints = 2034;
        public const int CMD_CopyTool = 2035;

        /* Cut/copy/paste */
        public const int CMD_CBCutTool = 2036;
        public const int CMD_CBCopyTool = 2037;
        public const int CMD_CBPasteTool = 2038;

        /// <summary>
        /// The C block runs on to 2042 with tools whose names do not start with C, so a name's
        /// first letter does not reliably give its block.
        /// </summary>
        public const int CMD_ParabolaTool = 2039;
        public const int CMD_ContinuousLineTool = 2040;
        public const int CMD_RadialCopyTool = 2041;       
        public const int CMD_ChangeTool = 2042;


        /// <summary>
        /// 2051 is unused, leaving a gap in the D block.
        /// </summary>
        public const int CMD_DCTool = 2050;
       
        public const int CMD_DSTool = 2052;
        public const int CMD_DTTool = 2053;
        public const int CMD_ClearDrawing = 2054;
        public const int CMD_DebugDialog = 2055;
        public const int CMD_DeleteGuideLine = 2056;

        public const int CMD_DATool = 2057;

        public const int CMD_EraseTool = 2070;
        public const int CMD_ExplodeTool=2071;
        public const int CMD_ExtendTool = 2072;

        public const int CMD_FATool = 2080;
        public const int CMD_FCTool = 2081;
        public const int CMD_FDTool = 2082;
        public const int CMD_FHTool = 2083;
        public const int CMD_FileMergeTool = 2084;
        public const int CMD_FNTool = 2085;
        public const int CMD_FileLoadTool = 2086;
        public const int CMD_FilePrint = 2087;
        public const int CMD_FileSaveTool = 2088;
        public const int CMD_FVTool = 2089;
        public const int CMD_FXTool = 2090;
        public const int CMD_FTTool = 2091;

        public const int CMD_GroupTool = 2100;
        public const int CMD_GXTool = 2101;
        public const int CMD_GuideLineTool = 2102;

        public const int CMD_INTool = 2110;
        public const int CMD_ImplicitMoveTool = 2111;

        public const int CMD_LineTool = 2120;
        public const int CMD_LPTool = 2121;
        public const int CMD_LYTool = 2122;
        public const int CMD_LinearDimensionTool = 2123;
        public const int CMD_LMTool = 2124;

        public const int CMD_MeasureAngleTool = 2130;
        public const int CMD_MDTool = 2131;
        /// <summary>
        /// 2132 is unused in the M block. CMD_ChamferTool sits in the M block and CMD_FilletTool in
        /// the R block, whatever their names suggest.
        /// </summary>
        public const int CMD_MirrorTool = 2133;
        public const int CMD_MOTool = 2134;
        public const int CMD_MovePointTool = 2135;
        public const int CMD_MeasureDistTool = 2136;
        public const int CMD_ChamferTool = 2137;
        public const int CMD_MeasureXYTool = 2138;
        public const int CMD_MoveTool = 2139;

        public const int CMD_NTTool = 2150;

        public const int CMD_OffsetTool = 2160;
        public const int CMD_OITool = 2161;
        public const int CMD_OMTool = 2162;
        /// <summary>
        /// CMD_UndoTool takes a value in the O block and CMD_RedoTool a value in the R block, so
        /// the pair are not adjacent.
        /// </summary>
        public const int CMD_UndoTool = 2163;
        public const int CMD_OPTool = 2164;
        public const int CMD_OffsetIntersectTool = 2165;

        public const int CMD_PanTool = 2180;
        public const int CMD_PointTool = 2181;
        /// <summary>
        /// CMD_SymbolPlace sits in the P block, while CMD_SymbolCreate and CMD_SymbolCreateSorted
        /// are at 2234 and 2235.
        /// </summary>
        public const int CMD_SymbolPlace = 2182;
        public const int CMD_PolylineTool = 2183;

        public const int CMD_RATool = 2190;
        public const int CMD_RedrawTool = 2191;
        public const int CMD_RectangleTool = 2192;
        public const int CMD_RLTool = 2193;
        public const int CMD_RotateTool = 2194;
        public const int CMD_FilletTool = 2195;
        public const int CMD_RedoTool = 2196;
        public const int CMD_RSTool = 2197;
        public const int CMD_RUTool = 2198;
        public const int CMD_RVTool = 2199;

        /// <summary>
        /// The S block is the largest, running without gaps from 2210 to 2235.
        /// </summary>
        public const int CMD_SelectAllTool = 2210;
        public const int CMD_SelectObjectTool = 2211;
        public const int CMD_SelectCrossingTool = 2212;
        public const int CMD_SelectionTool = 2213;
        public const int CMD_SFTool = 2214;
        public const int CMD_SGTool = 2215;
        public const int CMD_SnapIntersectionTool = 2216;
        public const int CMD_SelectAdjoinTool = 2217;
        public const int CMD_SKTool = 2218;
        public const int CMD_SLTool = 2219;
        public const int CMD_SnapMidPointTool = 2220;
        public const int CMD_SnapObjectTool = 2221;
        public const int CMD_SnapPerpendicularTool = 2222;
        public const int CMD_SSTool = 2223;
        public const int CMD_StretchTool = 2224;
        public const int CMD_SUTool = 2225;
        public const int CMD_SVTool = 2226;
        public const int CMD_SelectWindowTool = 2227;
        public const int CMD_SYTool = 2228;
        public const int CMD_ScaleTool = 2229;
        public const int CMD_SQTool = 2230;
        public const int CMD_S2Tool = 2231;
        public const int CMD_SnapCenterTool = 2232;
        public const int CMD_SnapClosestPointTool = 2233;
        public const int CMD_SymbolCreate = 2234;
        public const int CMD_SymbolCreateSorted = 2235;

        public const int CMD_TDTool = 2240;
        public const int CMD_TETool = 2241;
        public const int CMD_TMTool = 2242;
        public const int CMD_TPTool = 2243;
        public const int CMD_TRTool = 2244;
        public const int CMD_T1Tool = 2245;
        public const int CMD_T2Tool = 2246;
        public const int CMD_TrimTool = 2247;
        /// <summary>
        /// CMD_UATool comes before CMD_UserTool in the source but has the higher value;
        /// CMD_UserTool, at 2248, falls inside the T block's range.
        /// </summary>
        public const int CMD_UATool = 2260;
        public const int CMD_UserTool = 2248;
    
        /// <summary>
        /// Each value here is currently distinct; before adding a command, check its value against
        /// every block, since a duplicate would make two names indistinguishable wherever the
        /// values are compared.
        /// </summary>
        public const int CMD_ZoomAllTool = 2270;
        public const int CMD_ZoomInTool = 2271;
        public const int CMD_ZoomOutTool = 2272;
        public const int CMD_ZoomWindowTool = 2273;
        public const int CMD_ZoomPreviousTool = 2274;
        public const int CMD_ZoomMarkerTool = 2275;
        public const int CMD_ZoomRedrawTool = 2276;
        public const int CMD_ZoomSelectedTool = 2277;

    }
}
