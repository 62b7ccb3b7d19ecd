''' <summary>
''' Declares named numeric constants, almost all Integer, that the rest of the assembly can use
''' without qualifying them, since Visual Basic module members are shared and promoted to the
''' enclosing namespace. The values fall in three bands: 1048 to 1089, 2001 to 2277, and 4000 to
''' 4004. No two names share a value, so any one value maps back to a single name. Being Const, each
''' value is substituted at compile time wherever it is referenced.
''' </summary>
Module modResourceConstants

    ''' <summary>
    ''' This first group is not in numeric order; 1079 to 1089 form a contiguous run but are listed
    ''' starting from 1089.
    ''' </summary>
    Friend Const CHQTool As Integer = 1089
    Friend Const SizeSelectTool As Integer = 1079
    Friend Const StyleSelectTool As Integer = 1080
    Friend Const ClientSelectTool As Integer = 1081
    Friend Const ShowPlaid As Integer = 1082
    Friend Const TiltPlusTool As Integer = 1083
    Friend Const TiltMinusTool As Integer = 1084
    Friend Const ScaleUpTool As Integer = 1085
    Friend Const ScaleUDownTool As Integer = 1086
    Friend Const MarryTool As Integer = 1087
    Friend Const UnMarryTool As Integer = 1088

    ''' <summary>
    ''' ERObjects (1071) and ERTool (2070) hold different values, so the two names are not
    ''' interchangeable.
    ''' </summary>
    Friend Const ERObjects As Integer = 1071


    Friend Const SymSelectTool As Integer = 1067

    Friend Const NGTool As Integer = 1056

    Friend Const CalcScaleTool As Integer = 1072
    Friend Const ResetObjectsTool As Integer = 1078
    Friend Const PVTool As Integer = 1055
    Friend Const SizeMgrTool As Integer = 1073
    Friend Const RePrintTool As Integer = 1068

    ''' <summary>
    ''' From here on, names are grouped by leading letter, and each letter block mostly uses a run
    ''' of 2000-band values with gaps, such as 2085 being skipped between FMTool and FOTool.
    ''' </summary>
    Friend Const ALTool As Integer = 2001
    Friend Const AHTool As Integer = 2002
    Friend Const AVTool As Integer = 2003
    Friend Const ARTool As Integer = 2004

    ''' <summary>
    ''' BFTool takes 4004, one of four 4000-band values alongside TFTool 4000, YFTool 4001 and
    ''' WFTool 4002; 4003 is unused.
    ''' </summary>
    Friend Const BFTool As Integer = 4004
    Friend Const BRTool As Integer = 2020

    Friend Const CITool As Integer = 2033
    Friend Const CLTool As Integer = 2040
    Friend Const CATool As Integer = 2030
    Friend Const COTool As Integer = 2035
    Friend Const CPTool As Integer = 2034
    Friend Const CHTool As Integer = 2032
    ''' <summary>
    ''' CSTool sits in the C block but takes a 1000-band value, as do FITool, GRTool, GVTool,
    ''' GDTool, OVTool, RSTool, TEChangeTool, TSTool and UXTool, so a name's placement here says
    ''' nothing about its band.
    ''' </summary>
    Friend Const CSTool As Integer = 1069
    Friend Const CCTool As Integer = 2031
    Friend Const CVTool As Integer = 2039

    Friend Const DCTool As Integer = 2050
    Friend Const DSTool As Integer = 2052
    Friend Const DTTool As Integer = 2053
    Friend Const DXTool As Integer = 2054

    Friend Const ERTool As Integer = 2070

    Friend Const FATool As Integer = 2080
    Friend Const FCTool As Integer = 2081
    Friend Const FDTool As Integer = 2082
    Friend Const FHTool As Integer = 2083
    Friend Const FITool As Integer = 1062
    Friend Const FMTool As Integer = 2084
    Friend Const FOTool As Integer = 2086
    Friend Const FPTool As Integer = 2087
    Friend Const FSTool As Integer = 2088
    Friend Const FTTool As Integer = 2091
    Friend Const FVTool As Integer = 2089
    Friend Const FXTool As Integer = 2090

    Friend Const GPTool As Integer = 2100
    Friend Const GXTool As Integer = 2101
    Friend Const GRTool As Integer = 1063
    Friend Const GVTool As Integer = 1076
    Friend Const GDTool As Integer = 1077
    Friend Const INTool As Integer = 2110

    Friend Const LITool As Integer = 2120
    Friend Const LMTool As Integer = 2124
    Friend Const LPTool As Integer = 2121

    Friend Const MATool As Integer = 2130
    Friend Const MDTool As Integer = 2131
    Friend Const MITool As Integer = 2133
    Friend Const MOTool As Integer = 2134
    Friend Const MPTool As Integer = 2135
    Friend Const MSTool As Integer = 2136
    Friend Const MTTool As Integer = 2137
    Friend Const MVTool As Integer = 2139
    ''' <summary>
    ''' MV2Tool is 2111, next to INTool's 2110 rather than in the 2130s run of its own block.
    ''' </summary>
    Friend Const MV2Tool As Integer = 2111
    Friend Const MXTool As Integer = 2138

    Friend Const NTTool As Integer = 2150

    Friend Const OPTool As Integer = 2164
    Friend Const OFTool As Integer = 2160
    Friend Const OITool As Integer = 2161
    Friend Const OMTool As Integer = 2162
    Friend Const OOTool As Integer = 2163
    ''' <summary>
    ''' OVTool alone is declared Public, but a member cannot be more visible than its module, which
    ''' has no modifier and is therefore Friend, so it stays hidden outside the assembly.
    ''' </summary>
    Public Const OVTool As Integer = 1057

    Friend Const POTool As Integer = 2181
    Friend Const PSTool As Integer = 2182
    Friend Const PATool As Integer = 2005

    Friend Const RATool As Integer = 2190
    ''' <summary>
    ''' RCTool is Int16; 2041 fits within that range, and it widens to Integer without a cast when
    ''' compared with the other constants.
    ''' </summary>
    Friend Const RCTool As Int16 = 2041
    Friend Const RDTool As Integer = 2191
    Friend Const RETool As Integer = 2192
    Friend Const RLTool As Integer = 2193
    Friend Const ROTool As Integer = 2194
    Friend Const RNTool As Integer = 2195
    Friend Const RUTool As Integer = 2198

    Friend Const SATool As Integer = 2210
    Friend Const SBTool As Integer = 2211
    Friend Const SCTool As Integer = 2212
    Friend Const SETool As Integer = 2213
    Friend Const SFTool As Integer = 2214
    Friend Const SGTool As Integer = 2215
    Friend Const SJTool As Integer = 2217
    Friend Const SKTool As Integer = 2218
    Friend Const SLTool As Integer = 2219
    Friend Const S2Tool As Integer = 2231
    Friend Const SMTool As Integer = 2220
    Friend Const SOTool As Integer = 2221
    Friend Const SPTool As Integer = 2222
    Friend Const RSTool As Integer = 1066
    Friend Const SSTool As Integer = 2223
    Friend Const SYTool As Integer = 2228
    Friend Const SVTool As Integer = 2226
    Friend Const SQTool As Integer = 2230
    Friend Const SZTool As Integer = 2229
    ''' <summary>
    ''' STTool is Long, so an expression mixing it with Integer constants is evaluated as Long, and
    ''' assigning it to an Integer needs a narrowing conversion under Option Strict On.
    ''' </summary>
    Friend Const STTool As Long = 2224

    Friend Const TDTool As Integer = 2240
    Friend Const TETool As Integer = 2241
    Friend Const TEChangeTool As Integer = 1048
    Friend Const TFTool As Integer = 4000
    Friend Const TMTool As Integer = 2242
    Friend Const TPTool As Integer = 2243
    Friend Const TRTool As Integer = 2244
    Friend Const TSTool As Integer = 1074

    Friend Const UATool As Integer = 2260
    Friend Const UXTool As Integer = 1075
    Friend Const WFTool As Integer = 4002

    Friend Const YFTool As Integer = 4001

    Friend Const ZATool As Integer = 2270
    Friend Const ZITool As Integer = 2271
    Friend Const ZOTool As Integer = 2272
    Friend Const ZPTool As Integer = 2274
    Friend Const ZSTool As Integer = 2277
    Friend Const ZWTool As Integer = 2273

End Module
