/*
 * Produces DXF R2000 text for drawing entities, where every value is a pair of lines: a group
 * code, then its value. Three public template strings hold fixed file text: the header with the
 * classes and tables, the start of the blocks section, and the objects section. The methods append
 * one entity's group pairs to a StreamWriter. An entity is begun by WriteEntityHeaderR2000, whose
 * group 0 line starts it. Groups written afterwards by WriteEntityPointsAndSettings or
 * WriteProperties belong to that most recently started entity, so the header call has to come
 * first. Colours arrive as RGB and leave as the index of the nearest entry in a 256-entry palette,
 * which AciToColor also reads for the reverse lookup, and every double is formatted with the
 * invariant culture.
 */
using System;
using System.IO;
using System.Windows.Forms;
using System.Drawing;
using System.Globalization;

namespace lorrira
{
	/// <summary>
	/// Keeps no per-drawing state. The template strings are instance fields that every instance
	/// starts with unchanged, and the palette is static and read-only. The templates depend on each
	/// other through handles: the 330 owner groups in the blocks text point to the BLOCK_RECORD
	/// handles 1F and 1E declared at the end of dxfR2000SectionOne. A handle changed in one string
	/// must therefore be changed everywhere it is referenced, and handles written by
	/// WriteEntityHeaderR2000 must not reuse any handle the templates take.
	/// </summary>
	public class DXFUtils
	{

		/// <summary>
		/// Header, empty CLASSES section and TABLES section of an R2000 (AC1015) file, as
		/// CRLF-separated code and value lines. $EXTMIN, $EXTMAX and the *ACTIVE viewport hold
		/// tokens such as $CUSTOM_EXTMIN_X, $CUSTOM_CENTER_X, $CUSTOM_HEIGHT and $CUSTOM_ASPECT
		/// where numbers belong, so the string is a template and those tokens must be replaced with
		/// invariant-culture numbers before it is written. It ends straight after the *Paper_Space
		/// record name, with no line break, while still inside the BLOCK_RECORD table and the
		/// TABLES section. The next text written must therefore begin on a new line and close both.
		/// </summary>
		public string dxfR2000SectionOne = "  0" + "\r\n" +
							"SECTION" + "\r\n" +
							"  2" + "\r\n" +
							"HEADER" + "\r\n" +
							"  9" + "\r\n" +
							"$ACADVER" + "\r\n" +
							"  1" + "\r\n" +
							"AC1015" + "\r\n" +
							"  9" + "\r\n" +
							"$DWGCODEPAGE" + "\r\n" +
							"  3" + "\r\n" +
							"ANSI_1252" + "\r\n" +
							"  9" + "\r\n" +
							"$INSBASE" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$EXTMIN" + "\r\n" +
							" 10" + "\r\n" +
							"$CUSTOM_EXTMIN_X" + "\r\n" +
							" 20" + "\r\n" +
							"$CUSTOM_EXTMIN_Y" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$EXTMAX" + "\r\n" +
							" 10" + "\r\n" +
							"$CUSTOM_EXTMAX_X" + "\r\n" +
							" 20" + "\r\n" +
							"$CUSTOM_EXTMAX_Y" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$LIMMIN" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$LIMMAX" + "\r\n" +
							" 10" + "\r\n" +
							"420" + "\r\n" +
							" 20" + "\r\n" +
							"297" + "\r\n" +
							"  9" + "\r\n" +
							"$ORTHOMODE" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$REGENMODE" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$FILLMODE" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$QTEXTMODE" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$MIRRTEXT" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$LTSCALE" + "\r\n" +
							" 40" + "\r\n" +
							"1" + "\r\n" +
							"  9" + "\r\n" +
							"$ATTMODE" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$TEXTSIZE" + "\r\n" +
							" 40" + "\r\n" +
							"2.5" + "\r\n" +
							"  9" + "\r\n" +
							"$TRACEWID" + "\r\n" +
							" 40" + "\r\n" +
							"15.68" + "\r\n" +
							"  9" + "\r\n" +
							"$TEXTSTYLE" + "\r\n" +
							"  7" + "\r\n" +
							"STANDARD" + "\r\n" +
							"  9" + "\r\n" +
							"$CLAYER" + "\r\n" +
							"  8" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$CELTYPE" + "\r\n" +
							"  6" + "\r\n" +
							"BYLAYER" + "\r\n" +
							"  9" + "\r\n" +
							"$CECOLOR" + "\r\n" +
							" 62" + "\r\n" +
							"  256" + "\r\n" +
							"  9" + "\r\n" +
							"$CELTSCALE" + "\r\n" +
							" 40" + "\r\n" +
							"1" + "\r\n" +
							"  9" + "\r\n" +
							"$DISPSILH" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMSCALE" + "\r\n" +
							" 40" + "\r\n" +
							"2.5" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMASZ" + "\r\n" +
							" 40" + "\r\n" +
							"0.1" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMEXO" + "\r\n" +
							" 40" + "\r\n" +
							"0.025" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMDLI" + "\r\n" +
							" 40" + "\r\n" +
							"3.75" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMRND" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMDLE" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMEXE" + "\r\n" +
							" 40" + "\r\n" +
							"0.05" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTP" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTM" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTXT" + "\r\n" +
							" 40" + "\r\n" +
							"0.1" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMCEN" + "\r\n" +
							" 40" + "\r\n" +
							"2.5" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTSZ" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTOL" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMLIM" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTIH" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTOH" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMSE1" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMSE2" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTAD" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMZIN" + "\r\n" +
							" 70" + "\r\n" +
							"    8" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMBLK" + "\r\n" +
							"  1" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMASO" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMSHO" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMPOST" + "\r\n" +
							"  1" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMAPOST" + "\r\n" +
							"  1" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMALT" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMALTD" + "\r\n" +
							" 70" + "\r\n" +
							"    3" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMALTF" + "\r\n" +
							" 40" + "\r\n" +
							"0.03937" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMLFAC" + "\r\n" +
							" 40" + "\r\n" +
							"1" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTOFL" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTVP" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTIX" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMSOXD" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMSAH" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMBLK1" + "\r\n" +
							"  1" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMBLK2" + "\r\n" +
							"  1" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMSTYLE" + "\r\n" +
							"  2" + "\r\n" +
							"Standard" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMCLRD" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMCLRE" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMCLRT" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTFAC" + "\r\n" +
							" 40" + "\r\n" +
							"1" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMGAP" + "\r\n" +
							" 40" + "\r\n" +
							"0.025" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMJUST" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMSD1" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMSD2" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTOLJ" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTZIN" + "\r\n" +
							" 70" + "\r\n" +
							"    8" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMALTZ" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMALTTZ" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMUPT" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMDEC" + "\r\n" +
							" 70" + "\r\n" +
							"    2" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTDEC" + "\r\n" +
							" 70" + "\r\n" +
							"    2" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMALTU" + "\r\n" +
							" 70" + "\r\n" +
							"    2" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMALTTD" + "\r\n" +
							" 70" + "\r\n" +
							"    3" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTXSTY" + "\r\n" +
							"  7" + "\r\n" +
							"STANDARD" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMAUNIT" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMADEC" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMALTRND" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMAZIN" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMDSEP" + "\r\n" +
							" 70" + "\r\n" +
							"   44" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMATFIT" + "\r\n" +
							" 70" + "\r\n" +
							"    3" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMFRAC" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMLDRBLK" + "\r\n" +
							"  1" + "\r\n" +
							"STANDARD" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMLUNIT" + "\r\n" +
							" 70" + "\r\n" +
							"    2" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMLWD" + "\r\n" +
							" 70" + "\r\n" +
							"   -2" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMLWE" + "\r\n" +
							" 70" + "\r\n" +
							"   -2" + "\r\n" +
							"  9" + "\r\n" +
							"$DIMTMOVE" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$LUNITS" + "\r\n" +
							" 70" + "\r\n" +
							"    2" + "\r\n" +
							"  9" + "\r\n" +
							"$LUPREC" + "\r\n" +
							" 70" + "\r\n" +
							"    4" + "\r\n" +
							"  9" + "\r\n" +
							"$SKETCHINC" + "\r\n" +
							" 40" + "\r\n" +
							"1" + "\r\n" +
							"  9" + "\r\n" +
							"$FILLETRAD" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$AUNITS" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$AUPREC" + "\r\n" +
							" 70" + "\r\n" +
							"    2" + "\r\n" +
							"  9" + "\r\n" +
							"$MENU" + "\r\n" +
							"  1" + "\r\n" +
							"." + "\r\n" +
							"  9" + "\r\n" +
							"$ELEVATION" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PELEVATION" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$THICKNESS" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$LIMCHECK" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$CHAMFERA" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$CHAMFERB" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$CHAMFERC" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$CHAMFERD" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$SKPOLY" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$USRTIMER" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$ANGBASE" + "\r\n" +
							" 50" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$ANGDIR" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$PDMODE" + "\r\n" +
							" 70" + "\r\n" +
							"   34" + "\r\n" +
							"  9" + "\r\n" +
							"$PDSIZE" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PLINEWID" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$SPLFRAME" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$SPLINESEGS" + "\r\n" +
							" 70" + "\r\n" +
							"    8" + "\r\n" +
							"  9" + "\r\n" +
							"$HANDSEED" + "\r\n" +
							"  5" + "\r\n" +
							"20000" + "\r\n" +
							"  9" + "\r\n" +
							"$SURFTAB1" + "\r\n" +
							" 70" + "\r\n" +
							"    6" + "\r\n" +
							"  9" + "\r\n" +
							"$SURFTAB2" + "\r\n" +
							" 70" + "\r\n" +
							"    6" + "\r\n" +
							"  9" + "\r\n" +
							"$SURFTYPE" + "\r\n" +
							" 70" + "\r\n" +
							"    6" + "\r\n" +
							"  9" + "\r\n" +
							"$SURFU" + "\r\n" +
							" 70" + "\r\n" +
							"    6" + "\r\n" +
							"  9" + "\r\n" +
							"$SURFV" + "\r\n" +
							" 70" + "\r\n" +
							"    6" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSBASE" + "\r\n" +
							"  2" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSNAME" + "\r\n" +
							"  2" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSORG" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSXDIR" + "\r\n" +
							" 10" + "\r\n" +
							"1" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSYDIR" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"1" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSORTHOREF" + "\r\n" +
							"  2" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSORTHOVIEW" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSORGTOP" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSORGBOTTOM" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSORGLEFT" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSORGRIGHT" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSORGFRONT" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$UCSORGBACK" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSBASE" + "\r\n" +
							"  2" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSNAME" + "\r\n" +
							"  2" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSORG" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSXDIR" + "\r\n" +
							" 10" + "\r\n" +
							"1" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSYDIR" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"1" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSORTHOREF" + "\r\n" +
							"  2" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSORTHOVIEW" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSORGTOP" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSORGBOTTOM" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSORGLEFT" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSORGRIGHT" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSORGFRONT" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PUCSORGBACK" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$USERI1" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$USERI2" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$USERI3" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$USERI4" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$USERI5" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$USERR1" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$USERR2" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$USERR3" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$USERR4" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$USERR5" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$WORLDVIEW" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$SHADEDGE" + "\r\n" +
							" 70" + "\r\n" +
							"    3" + "\r\n" +
							"  9" + "\r\n" +
							"$SHADEDIF" + "\r\n" +
							" 70" + "\r\n" +
							"   70" + "\r\n" +
							"  9" + "\r\n" +
							"$TILEMODE" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$MAXACTVP" + "\r\n" +
							" 70" + "\r\n" +
							"   64" + "\r\n" +
							"  9" + "\r\n" +
							"$PINSBASE" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PLIMCHECK" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$PEXTMIN" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PEXTMAX" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$GRIDMODE" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$SNAPSTYLE" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$PLIMMIN" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							"  9" + "\r\n" +
							"$PLIMMAX" + "\r\n" +
							" 10" + "\r\n" +
							"1.212131009518986e-09" + "\r\n" +
							" 20" + "\r\n" +
							"1.714299570605422e-09" + "\r\n" +
							"  9" + "\r\n" +
							"$UNITMODE" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$VISRETAIN" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$PLINEGEN" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$PSLTSCALE" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$TREEDEPTH" + "\r\n" +
							" 70" + "\r\n" +
							" 3020" + "\r\n" +
							"  9" + "\r\n" +
							"$CMLSTYLE" + "\r\n" +
							"  2" + "\r\n" +
							"Standard" + "\r\n" +
							"  9" + "\r\n" +
							"$CMLJUST" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$CMLSCALE" + "\r\n" +
							" 40" + "\r\n" +
							"20" + "\r\n" +
							"  9" + "\r\n" +
							"$PROXYGRAPHICS" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$MEASUREMENT" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$CELWEIGHT" + "\r\n" +
							"370" + "\r\n" +
							"   -1" + "\r\n" +
							"  9" + "\r\n" +
							"$ENDCAPS" + "\r\n" +
							"280" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$JOINSTYLE" + "\r\n" +
							"280" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$LWDISPLAY" + "\r\n" +
							"290" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$INSUNITS" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$HYPERLINKBASE" + "\r\n" +
							"  1" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$STYLESHEET" + "\r\n" +
							"  1" + "\r\n" +
							"" + "\r\n" +
							"  9" + "\r\n" +
							"$XEDIT" + "\r\n" +
							"290" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$CEPSNTYPE" + "\r\n" +
							"380" + "\r\n" +
							"    0" + "\r\n" +
							"  9" + "\r\n" +
							"$PSTYLEMODE" + "\r\n" +
							"290" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$EXTNAMES" + "\r\n" +
							"290" + "\r\n" +
							"    1" + "\r\n" +
							"  9" + "\r\n" +
							"$PSVPSCALE" + "\r\n" +
							" 40" + "\r\n" +
							"1" + "\r\n" +
							"  9" + "\r\n" +
							"$OLESTARTUP" + "\r\n" +
							"290" + "\r\n" +
							"    0" + "\r\n" +
							"  0" + "\r\n" +
							"ENDSEC" + "\r\n" +
							"  0" + "\r\n" +
							"SECTION" + "\r\n" +
							"  2" + "\r\n" +
							"CLASSES" + "\r\n" +
							"  0" + "\r\n" +
							"ENDSEC" + "\r\n" +
							"  0" + "\r\n" +
							"SECTION" + "\r\n" +
							"  2" + "\r\n" +
							"TABLES" + "\r\n" +
							"  0" + "\r\n" +
							"TABLE" + "\r\n" +
							"  2" + "\r\n" +
							"VPORT" + "\r\n" +
							"  5" + "\r\n" +
							"8" + "\r\n" +
							"330" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTable" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  0" + "\r\n" +
							"VPORT" + "\r\n" +
							"  5" + "\r\n" +
							"31" + "\r\n" +
							"330" + "\r\n" +
							"2" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTableRecord" + "\r\n" +
							"100" + "\r\n" +
							"AcDbViewportTableRecord" + "\r\n" +
							"  2" + "\r\n" +
							"*ACTIVE" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 11" + "\r\n" +
							"1" + "\r\n" +
							" 21" + "\r\n" +
							"1" + "\r\n" +
							" 12" + "\r\n" +
							"$CUSTOM_CENTER_X" + "\r\n" +
							" 22" + "\r\n" +
							"$CUSTOM_CENTER_Y" + "\r\n" +
							" 13" + "\r\n" +
							"0" + "\r\n" +
							" 23" + "\r\n" +
							"0" + "\r\n" +
							" 14" + "\r\n" +
							"10" + "\r\n" +
							" 24" + "\r\n" +
							"10" + "\r\n" +
							" 15" + "\r\n" +
							"10" + "\r\n" +
							" 25" + "\r\n" +
							"10" + "\r\n" +
							" 16" + "\r\n" +
							"0" + "\r\n" +
							" 26" + "\r\n" +
							"0" + "\r\n" +
							" 36" + "\r\n" +
							"1" + "\r\n" +
							" 17" + "\r\n" +
							"0" + "\r\n" +
							" 27" + "\r\n" +
							"0" + "\r\n" +
							" 37" + "\r\n" +
							"0" + "\r\n" +
							"  40" + "\r\n" +
							"$CUSTOM_HEIGHT" + "\r\n" +
							"  41" + "\r\n" +
							"$CUSTOM_ASPECT" + "\r\n" +
							" 42" + "\r\n" +
							"50" + "\r\n" +
							" 43" + "\r\n" +
							"0" + "\r\n" +
							" 44" + "\r\n" +
							"0" + "\r\n" +
							" 50" + "\r\n" +
							"0" + "\r\n" +
							" 51" + "\r\n" +
							"0" + "\r\n" +
							" 71" + "\r\n" +
							"    0" + "\r\n" +
							" 72" + "\r\n" +
							"  100" + "\r\n" +
							" 73" + "\r\n" +
							"    1" + "\r\n" +
							" 74" + "\r\n" +
							"    3" + "\r\n" +
							" 75" + "\r\n" +
							"    0" + "\r\n" +
							" 76" + "\r\n" +
							"    1" + "\r\n" +
							" 77" + "\r\n" +
							"    0" + "\r\n" +
							" 78" + "\r\n" +
							"    0" + "\r\n" +
							"281" + "\r\n" +
							"    0" + "\r\n" +
							" 65" + "\r\n" +
							"    1" + "\r\n" +
							"110" + "\r\n" +
							"0" + "\r\n" +
							"120" + "\r\n" +
							"0" + "\r\n" +
							"130" + "\r\n" +
							"0" + "\r\n" +
							"111" + "\r\n" +
							"1" + "\r\n" +
							"121" + "\r\n" +
							"0" + "\r\n" +
							"131" + "\r\n" +
							"0" + "\r\n" +
							"112" + "\r\n" +
							"0" + "\r\n" +
							"122" + "\r\n" +
							"1" + "\r\n" +
							"132" + "\r\n" +
							"0" + "\r\n" +
							" 79" + "\r\n" +
							"    0" + "\r\n" +
							"146" + "\r\n" +
							"0" + "\r\n" +
							"  0" + "\r\n" +
							"ENDTAB" + "\r\n" +
							"  0" + "\r\n" +
							"TABLE" + "\r\n" +
							"  2" + "\r\n" +
							"LTYPE" + "\r\n" +
							"  5" + "\r\n" +
							"5" + "\r\n" +
							"330" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTable" + "\r\n" +
							" 70" + "\r\n" +
							"    4" + "\r\n" +
							"  0" + "\r\n" +
							"LTYPE" + "\r\n" +
							"  5" + "\r\n" +
							"14" + "\r\n" +
							"330" + "\r\n" +
							"5" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTableRecord" + "\r\n" +
							"100" + "\r\n" +
							"AcDbLinetypeTableRecord" + "\r\n" +
							"  2" + "\r\n" +
							"ByBlock" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  3" + "\r\n" +
							"" + "\r\n" +
							" 72" + "\r\n" +
							"   65" + "\r\n" +
							" 73" + "\r\n" +
							"    0" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  0" + "\r\n" +
							"LTYPE" + "\r\n" +
							"  5" + "\r\n" +
							"15" + "\r\n" +
							"330" + "\r\n" +
							"5" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTableRecord" + "\r\n" +
							"100" + "\r\n" +
							"AcDbLinetypeTableRecord" + "\r\n" +
							"  2" + "\r\n" +
							"ByLayer" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  3" + "\r\n" +
							"" + "\r\n" +
							" 72" + "\r\n" +
							"   65" + "\r\n" +
							" 73" + "\r\n" +
							"    0" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  0" + "\r\n" +
							"LTYPE" + "\r\n" +
							"  5" + "\r\n" +
							"16" + "\r\n" +
							"330" + "\r\n" +
							"5" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTableRecord" + "\r\n" +
							"100" + "\r\n" +
							"AcDbLinetypeTableRecord" + "\r\n" +
							"  2" + "\r\n" +
							"Continuous" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  3" + "\r\n" +
							"Solid line" + "\r\n" +
							" 72" + "\r\n" +
							"   65" + "\r\n" +
							" 73" + "\r\n" +
							"    0" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							"  0" + "\r\n" +
							"ENDTAB" + "\r\n" +
							"  0" + "\r\n" +
							"TABLE" + "\r\n" +
							"  2" + "\r\n" +
							"LAYER" + "\r\n" +
							"  5" + "\r\n" +
							"2" + "\r\n" +
							"330" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTable" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  0" + "\r\n" +
							"LAYER" + "\r\n" +
							"  5" + "\r\n" +
							"10" + "\r\n" +
							"330" + "\r\n" +
							"2" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTableRecord" + "\r\n" +
							"100" + "\r\n" +
							"AcDbLayerTableRecord" + "\r\n" +
							"  2" + "\r\n" +
							"0" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							" 62" + "\r\n" +
							"    7" + "\r\n" +
							"  6" + "\r\n" +
							"CONTINUOUS" + "\r\n" +
							"370" + "\r\n" +
							"    0" + "\r\n" +
							"390" + "\r\n" +
							"F" + "\r\n" +
							"  0" + "\r\n" +
							"ENDTAB" + "\r\n" +
							"  0" + "\r\n" +
							"TABLE" + "\r\n" +
							"  2" + "\r\n" +
							"STYLE" + "\r\n" +
							"  5" + "\r\n" +
							"3" + "\r\n" +
							"330" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTable" + "\r\n" +
							" 70" + "\r\n" +
							"    3" + "\r\n" +
							"  0" + "\r\n" +
							"STYLE" + "\r\n" +
							"  5" + "\r\n" +
							"4A" + "\r\n" +
							"330" + "\r\n" +
							"2" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTableRecord" + "\r\n" +
							"100" + "\r\n" +
							"AcDbTextStyleTableRecord" + "\r\n" +
							"  2" + "\r\n" +
							"STANDARD" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							" 41" + "\r\n" +
							"1" + "\r\n" +
							" 50" + "\r\n" +
							"0" + "\r\n" +
							" 71" + "\r\n" +
							"    0" + "\r\n" +
							" 42" + "\r\n" +
							"1" + "\r\n" +
							"  3" + "\r\n" +
							"STANDARD" + "\r\n" +
							"  4" + "\r\n" +
							"" + "\r\n" +
							"  0" + "\r\n" +
							"ENDTAB" + "\r\n" +
							"  0" + "\r\n" +
							"TABLE" + "\r\n" +
							"  2" + "\r\n" +
							"VIEW" + "\r\n" +
							"  5" + "\r\n" +
							"6" + "\r\n" +
							"330" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTable" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  0" + "\r\n" +
							"ENDTAB" + "\r\n" +
							"  0" + "\r\n" +
							"TABLE" + "\r\n" +
							"  2" + "\r\n" +
							"UCS" + "\r\n" +
							"  5" + "\r\n" +
							"7" + "\r\n" +
							"330" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTable" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  0" + "\r\n" +
							"ENDTAB" + "\r\n" +
							"  0" + "\r\n" +
							"TABLE" + "\r\n" +
							"  2" + "\r\n" +
							"APPID" + "\r\n" +
							"  5" + "\r\n" +
							"9" + "\r\n" +
							"330" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTable" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"  0" + "\r\n" +
							"APPID" + "\r\n" +
							"  5" + "\r\n" +
							"12" + "\r\n" +
							"330" + "\r\n" +
							"9" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTableRecord" + "\r\n" +
							"100" + "\r\n" +
							"AcDbRegAppTableRecord" + "\r\n" +
							"  2" + "\r\n" +
							"ACAD" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  0" + "\r\n" +
							"APPID" + "\r\n" +
							"  5" + "\r\n" +
							"4B" + "\r\n" +
							"330" + "\r\n" +
							"9" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTableRecord" + "\r\n" +
							"100" + "\r\n" +
							"AcDbRegAppTableRecord" + "\r\n" +
							"  2" + "\r\n" +
							"LibreCad" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							"  0" + "\r\n" +
							"ENDTAB" + "\r\n" +
							"  0" + "\r\n" +
							"TABLE" + "\r\n" +
							"  2" + "\r\n" +
							"DIMSTYLE" + "\r\n" +
							"  5" + "\r\n" +
							"A" + "\r\n" +
							"330" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTable" + "\r\n" +
							" 70" + "\r\n" +
							"    1" + "\r\n" +
							"100" + "\r\n" +
							"AcDbDimStyleTable" + "\r\n" +
							" 71" + "\r\n" +
							"    1" + "\r\n" +
							"  0" + "\r\n" +
							"DIMSTYLE" + "\r\n" +
							"105" + "\r\n" +
							"4C" + "\r\n" +
							"330" + "\r\n" +
							"A" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTableRecord" + "\r\n" +
							"100" + "\r\n" +
							"AcDbDimStyleTableRecord" + "\r\n" +
							"  2" + "\r\n" +
							"Standard" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							" 40" + "\r\n" +
							"2.5" + "\r\n" +
							" 41" + "\r\n" +
							"0.1" + "\r\n" +
							" 42" + "\r\n" +
							"0.025" + "\r\n" +
							" 43" + "\r\n" +
							"0.38" + "\r\n" +
							" 44" + "\r\n" +
							"0.05" + "\r\n" +
							" 45" + "\r\n" +
							"0" + "\r\n" +
							" 46" + "\r\n" +
							"0" + "\r\n" +
							" 47" + "\r\n" +
							"0" + "\r\n" +
							" 48" + "\r\n" +
							"0" + "\r\n" +
							" 49" + "\r\n" +
							"1" + "\r\n" +
							"140" + "\r\n" +
							"0.1" + "\r\n" +
							"141" + "\r\n" +
							"0.09" + "\r\n" +
							"142" + "\r\n" +
							"0" + "\r\n" +
							"143" + "\r\n" +
							"25.4" + "\r\n" +
							"144" + "\r\n" +
							"1" + "\r\n" +
							"145" + "\r\n" +
							"0" + "\r\n" +
							"146" + "\r\n" +
							"1" + "\r\n" +
							"147" + "\r\n" +
							"0.025" + "\r\n" +
							"148" + "\r\n" +
							"0" + "\r\n" +
							" 71" + "\r\n" +
							"    0" + "\r\n" +
							" 72" + "\r\n" +
							"    0" + "\r\n" +
							" 73" + "\r\n" +
							"    0" + "\r\n" +
							" 74" + "\r\n" +
							"    1" + "\r\n" +
							" 75" + "\r\n" +
							"    0" + "\r\n" +
							" 76" + "\r\n" +
							"    0" + "\r\n" +
							" 77" + "\r\n" +
							"    0" + "\r\n" +
							" 78" + "\r\n" +
							"    8" + "\r\n" +
							" 79" + "\r\n" +
							"    0" + "\r\n" +
							"170" + "\r\n" +
							"    0" + "\r\n" +
							"171" + "\r\n" +
							"    2" + "\r\n" +
							"172" + "\r\n" +
							"    0" + "\r\n" +
							"173" + "\r\n" +
							"    0" + "\r\n" +
							"174" + "\r\n" +
							"    0" + "\r\n" +
							"175" + "\r\n" +
							"    0" + "\r\n" +
							"176" + "\r\n" +
							"    0" + "\r\n" +
							"177" + "\r\n" +
							"    0" + "\r\n" +
							"178" + "\r\n" +
							"    0" + "\r\n" +
							"179" + "\r\n" +
							"    0" + "\r\n" +
							"271" + "\r\n" +
							"    2" + "\r\n" +
							"272" + "\r\n" +
							"    4" + "\r\n" +
							"273" + "\r\n" +
							"    2" + "\r\n" +
							"274" + "\r\n" +
							"    2" + "\r\n" +
							"275" + "\r\n" +
							"    0" + "\r\n" +
							"276" + "\r\n" +
							"    0" + "\r\n" +
							"277" + "\r\n" +
							"    2" + "\r\n" +
							"278" + "\r\n" +
							"   44" + "\r\n" +
							"279" + "\r\n" +
							"    0" + "\r\n" +
							"280" + "\r\n" +
							"    0" + "\r\n" +
							"281" + "\r\n" +
							"    0" + "\r\n" +
							"282" + "\r\n" +
							"    0" + "\r\n" +
							"283" + "\r\n" +
							"    1" + "\r\n" +
							"284" + "\r\n" +
							"    0" + "\r\n" +
							"285" + "\r\n" +
							"    0" + "\r\n" +
							"286" + "\r\n" +
							"    0" + "\r\n" +
							"288" + "\r\n" +
							"    0" + "\r\n" +
							"289" + "\r\n" +
							"    3" + "\r\n" +
							"340" + "\r\n" +
							"STANDARD" + "\r\n" +
							"341" + "\r\n" +
							"" + "\r\n" +
							"371" + "\r\n" +
							"   -2" + "\r\n" +
							"372" + "\r\n" +
							"   -2" + "\r\n" +
							"  0" + "\r\n" +
							"ENDTAB" + "\r\n" +
							"  0" + "\r\n" +
							"TABLE" + "\r\n" +
							"  2" + "\r\n" +
							"BLOCK_RECORD" + "\r\n" +
							"  5" + "\r\n" +
							"1" + "\r\n" +
							"330" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTable" + "\r\n" +
							" 70" + "\r\n" +
							"    2" + "\r\n" +
							"  0" + "\r\n" +
							"BLOCK_RECORD" + "\r\n" +
							"  5" + "\r\n" +
							"1F" + "\r\n" +
							"330" + "\r\n" +
							"1" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTableRecord" + "\r\n" +
							"100" + "\r\n" +
							"AcDbBlockTableRecord" + "\r\n" +
							"  2" + "\r\n" +
							"*Model_Space" + "\r\n" +
							"  0" + "\r\n" +
							"BLOCK_RECORD" + "\r\n" +
							"  5" + "\r\n" +
							"1E" + "\r\n" +
							"330" + "\r\n" +
							"1" + "\r\n" +
							"100" + "\r\n" +
							"AcDbSymbolTableRecord" + "\r\n" +
							"100" + "\r\n" +
							"AcDbBlockTableRecord" + "\r\n" +
							"  2" + "\r\n" +
							"*Paper_Space";

		/// <summary>
		/// BLOCKS section start holding the two space blocks, *Model_Space and *Paper_Space, each
		/// an empty BLOCK and ENDBLK pair. Their 330 owner groups, 1F and 1E, refer to the
		/// BLOCK_RECORD entries at the end of dxfR2000SectionOne. The BLOCK and ENDBLK handles 20,
		/// 21, 1C and 1D are claimed here. The text stops after the last AcDbBlockEnd marker, with
		/// no line break and no ENDSEC, so further blocks can follow and the section still has to
		/// be closed by what is written next.
		/// </summary>
		public string dxfR2000BlocksSectionStart = "  0  " + "\r\n" +
							"SECTION" + "\r\n" +
							"  2" + "\r\n" +
							"BLOCKS" + "\r\n" +
							"  0" + "\r\n" +
							"BLOCK" + "\r\n" +
							"  5" + "\r\n" +
							"20" + "\r\n" +
							"330" + "\r\n" +
							"1F" + "\r\n" +
							"100" + "\r\n" +
							"AcDbEntity" + "\r\n" +
							"  8" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbBlockBegin" + "\r\n" +
							"  2" + "\r\n" +
							"*Model_Space" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  3" + "\r\n" +
							"*Model_Space" + "\r\n" +
							"  1" + "\r\n" +
							"" + "\r\n" +
							"  0" + "\r\n" +
							"ENDBLK" + "\r\n" +
							"  5" + "\r\n" +
							"21" + "\r\n" +
							"330" + "\r\n" +
							"1F" + "\r\n" +
							"100" + "\r\n" +
							"AcDbEntity" + "\r\n" +
							"  8" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbBlockEnd" + "\r\n" +
							"  0" + "\r\n" +
							"BLOCK" + "\r\n" +
							"  5" + "\r\n" +
							"1C" + "\r\n" +
							"330" + "\r\n" +
							"1E" + "\r\n" +
							"100" + "\r\n" +
							"AcDbEntity" + "\r\n" +
							"  8" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbBlockBegin" + "\r\n" +
							"  2" + "\r\n" +
							"*Paper_Space" + "\r\n" +
							" 70" + "\r\n" +
							"    0" + "\r\n" +
							" 10" + "\r\n" +
							"0" + "\r\n" +
							" 20" + "\r\n" +
							"0" + "\r\n" +
							" 30" + "\r\n" +
							"0" + "\r\n" +
							"  3" + "\r\n" +
							"*Paper_Space" + "\r\n" +
							"  1" + "\r\n" +
							"" + "\r\n" +
							"  0" + "\r\n" +
							"ENDBLK" + "\r\n" +
							"  5" + "\r\n" +
							"1D" + "\r\n" +
							"330" + "\r\n" +
							"1E" + "\r\n" +
							"100" + "\r\n" +
							"AcDbEntity" + "\r\n" +
							"  8" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbBlockEnd";

		/// <summary>
		/// OBJECTS section, complete with its closing ENDSEC. It holds a root dictionary with
		/// handle C that maps the key ACAD_GROUP through group 350 to dictionary D, which names C
		/// as its owner, and then a PLOTSETTINGS object with handle 4E. It has no trailing line
		/// break, so whatever follows must start a new line. A DXF file ends with a 0 and EOF pair,
		/// which this string does not include.
		/// </summary>
		public string dxfR2000Objects =   "  0" + "\r\n" +
							"SECTION" + "\r\n" +
							"  2" + "\r\n" +
							"OBJECTS" + "\r\n" +
							"  0" + "\r\n" +
							"DICTIONARY" + "\r\n" +
							"  5" + "\r\n" +
							"C" + "\r\n" +
							"330" + "\r\n" +
							"0" + "\r\n" +
							"100" + "\r\n" +
							"AcDbDictionary" + "\r\n" +
							"281" + "\r\n" +
							"    1" + "\r\n" +
							"  3" + "\r\n" +
							"ACAD_GROUP" + "\r\n" +
							"350" + "\r\n" +
							"D" + "\r\n" +
							"  0" + "\r\n" +
							"DICTIONARY" + "\r\n" +
							"  5" + "\r\n" +
							"D" + "\r\n" +
							"330" + "\r\n" +
							"C" + "\r\n" +
							"100" + "\r\n" +
							"AcDbDictionary" + "\r\n" +
							"281" + "\r\n" +
							"    1" + "\r\n" +
							"  0" + "\r\n" +
							"PLOTSETTINGS" + "\r\n" +
							"  5" + "\r\n" +
							"4E" + "\r\n" +
							"100" + "\r\n" +
							"AcDbPlotSettings" + "\r\n" +
							"  6" + "\r\n" +
							"1x1" + "\r\n" +
							" 40" + "\r\n" +
							"0" + "\r\n" +
							" 41" + "\r\n" +
							"0" + "\r\n" +
							" 42" + "\r\n" +
							"0" + "\r\n" +
							" 43" + "\r\n" +
							"0" + "\r\n" +
							"  0" + "\r\n" +
							"ENDSEC";
		
		// ACI Color Map (index 0-255).
		private static readonly Color[] AciColors = new Color[]
		{
			Color.FromArgb(0, 0, 0), Color.FromArgb(255, 0, 0), Color.FromArgb(255, 255, 0), Color.FromArgb(0, 255, 0),
			Color.FromArgb(0, 255, 255), Color.FromArgb(0, 0, 255), Color.FromArgb(255, 0, 255), Color.FromArgb(255, 255, 255),
			Color.FromArgb(128, 128, 128), Color.FromArgb(192, 192, 192), Color.FromArgb(255, 0, 0), Color.FromArgb(255, 127, 127),
			Color.FromArgb(165, 0, 0), Color.FromArgb(165, 82, 82), Color.FromArgb(127, 0, 0), Color.FromArgb(127, 63, 63),
			Color.FromArgb(76, 0, 0), Color.FromArgb(76, 38, 38), Color.FromArgb(38, 0, 0), Color.FromArgb(38, 19, 19),
			Color.FromArgb(255, 63, 0), Color.FromArgb(255, 159, 127), Color.FromArgb(165, 41, 0), Color.FromArgb(165, 103, 82),
			Color.FromArgb(127, 31, 0), Color.FromArgb(127, 79, 63), Color.FromArgb(76, 19, 0), Color.FromArgb(76, 47, 38),
			Color.FromArgb(38, 9, 0), Color.FromArgb(38, 23, 19), Color.FromArgb(255, 127, 0), Color.FromArgb(255, 191, 127),
			Color.FromArgb(165, 82, 0), Color.FromArgb(165, 124, 82), Color.FromArgb(127, 63, 0), Color.FromArgb(127, 95, 63),
			Color.FromArgb(76, 38, 0), Color.FromArgb(76, 57, 38), Color.FromArgb(38, 19, 0), Color.FromArgb(38, 28, 19),
			Color.FromArgb(255, 191, 0), Color.FromArgb(255, 223, 127), Color.FromArgb(165, 124, 0), Color.FromArgb(165, 145, 82),
			Color.FromArgb(127, 95, 0), Color.FromArgb(127, 111, 63), Color.FromArgb(76, 57, 0), Color.FromArgb(76, 66, 38),
			Color.FromArgb(38, 28, 0), Color.FromArgb(38, 33, 19), Color.FromArgb(255, 255, 0), Color.FromArgb(255, 255, 127),
			Color.FromArgb(165, 165, 0), Color.FromArgb(165, 165, 82), Color.FromArgb(127, 127, 0), Color.FromArgb(127, 127, 63),
			Color.FromArgb(76, 76, 0), Color.FromArgb(76, 76, 38), Color.FromArgb(38, 38, 0), Color.FromArgb(38, 38, 19),
			Color.FromArgb(191, 255, 0), Color.FromArgb(223, 255, 127), Color.FromArgb(124, 165, 0), Color.FromArgb(145, 165, 82),
			Color.FromArgb(95, 127, 0), Color.FromArgb(111, 127, 63), Color.FromArgb(57, 76, 0), Color.FromArgb(66, 76, 38),
			Color.FromArgb(28, 38, 0), Color.FromArgb(33, 38, 19), Color.FromArgb(127, 255, 0), Color.FromArgb(191, 255, 127),
			Color.FromArgb(82, 165, 0), Color.FromArgb(124, 165, 82), Color.FromArgb(63, 127, 0), Color.FromArgb(95, 127, 63),
			Color.FromArgb(38, 76, 0), Color.FromArgb(57, 76, 38), Color.FromArgb(19, 38, 0), Color.FromArgb(28, 38, 19),
			Color.FromArgb(63, 255, 0), Color.FromArgb(159, 255, 127), Color.FromArgb(41, 165, 0), Color.FromArgb(103, 165, 82),
			Color.FromArgb(31, 127, 0), Color.FromArgb(79, 127, 63), Color.FromArgb(19, 76, 0), Color.FromArgb(47, 76, 38),
			Color.FromArgb(9, 38, 0), Color.FromArgb(23, 38, 19), Color.FromArgb(0, 255, 0), Color.FromArgb(127, 255, 127),
			Color.FromArgb(0, 165, 0), Color.FromArgb(82, 165, 82), Color.FromArgb(0, 127, 0), Color.FromArgb(63, 127, 63),
			Color.FromArgb(0, 76, 0), Color.FromArgb(38, 76, 38), Color.FromArgb(0, 38, 0), Color.FromArgb(19, 38, 19),
			Color.FromArgb(0, 255, 63), Color.FromArgb(127, 255, 159), Color.FromArgb(0, 165, 41), Color.FromArgb(82, 165, 103),
			Color.FromArgb(0, 127, 31), Color.FromArgb(63, 127, 79), Color.FromArgb(0, 76, 19), Color.FromArgb(38, 76, 47),
			Color.FromArgb(0, 38, 9), Color.FromArgb(19, 38, 23), Color.FromArgb(0, 255, 127), Color.FromArgb(127, 255, 191),
			Color.FromArgb(0, 165, 82), Color.FromArgb(82, 165, 124), Color.FromArgb(0, 127, 63), Color.FromArgb(63, 127, 95),
			Color.FromArgb(0, 76, 38), Color.FromArgb(38, 76, 57), Color.FromArgb(0, 38, 19), Color.FromArgb(19, 38, 28),
			Color.FromArgb(0, 255, 191), Color.FromArgb(127, 255, 223), Color.FromArgb(0, 165, 124), Color.FromArgb(82, 165, 145),
			Color.FromArgb(0, 127, 95), Color.FromArgb(63, 127, 111), Color.FromArgb(0, 76, 57), Color.FromArgb(38, 76, 66),
			Color.FromArgb(0, 38, 28), Color.FromArgb(19, 38, 33), Color.FromArgb(0, 255, 255), Color.FromArgb(127, 255, 255),
			Color.FromArgb(0, 165, 165), Color.FromArgb(82, 165, 165), Color.FromArgb(0, 127, 127), Color.FromArgb(63, 127, 127),
			Color.FromArgb(0, 76, 76), Color.FromArgb(38, 76, 76), Color.FromArgb(0, 38, 38), Color.FromArgb(19, 38, 38),
			Color.FromArgb(0, 191, 255), Color.FromArgb(127, 223, 255), Color.FromArgb(0, 124, 165), Color.FromArgb(82, 145, 165),
			Color.FromArgb(0, 95, 127), Color.FromArgb(63, 111, 127), Color.FromArgb(0, 57, 76), Color.FromArgb(38, 66, 76),
			Color.FromArgb(0, 28, 38), Color.FromArgb(19, 33, 38), Color.FromArgb(0, 127, 255), Color.FromArgb(127, 191, 255),
			Color.FromArgb(0, 82, 165), Color.FromArgb(82, 124, 165), Color.FromArgb(0, 63, 127), Color.FromArgb(63, 95, 127),
			Color.FromArgb(0, 38, 76), Color.FromArgb(38, 57, 76), Color.FromArgb(0, 19, 38), Color.FromArgb(19, 28, 38),
			Color.FromArgb(0, 63, 255), Color.FromArgb(127, 159, 255), Color.FromArgb(0, 41, 165), Color.FromArgb(82, 103, 165),
			Color.FromArgb(0, 31, 127), Color.FromArgb(63, 79, 127), Color.FromArgb(0, 19, 76), Color.FromArgb(38, 47, 76),
			Color.FromArgb(0, 9, 38), Color.FromArgb(19, 23, 38), Color.FromArgb(0, 0, 255), Color.FromArgb(127, 127, 255),
			Color.FromArgb(0, 0, 165), Color.FromArgb(82, 82, 165), Color.FromArgb(0, 0, 127), Color.FromArgb(63, 63, 127),
			Color.FromArgb(0, 0, 76), Color.FromArgb(38, 38, 76), Color.FromArgb(0, 0, 38), Color.FromArgb(19, 19, 38),
			Color.FromArgb(63, 0, 255), Color.FromArgb(159, 127, 255), Color.FromArgb(41, 0, 165), Color.FromArgb(103, 82, 165),
			Color.FromArgb(31, 0, 127), Color.FromArgb(79, 63, 127), Color.FromArgb(19, 0, 76), Color.FromArgb(47, 38, 76),
			Color.FromArgb(9, 0, 38), Color.FromArgb(23, 19, 38), Color.FromArgb(127, 0, 255), Color.FromArgb(191, 127, 255),
			Color.FromArgb(82, 0, 165), Color.FromArgb(124, 82, 165), Color.FromArgb(63, 0, 127), Color.FromArgb(95, 63, 127),
			Color.FromArgb(38, 0, 76), Color.FromArgb(57, 38, 76), Color.FromArgb(19, 0, 38), Color.FromArgb(28, 19, 38),
			Color.FromArgb(191, 0, 255), Color.FromArgb(223, 127, 255), Color.FromArgb(124, 0, 165), Color.FromArgb(145, 82, 165),
			Color.FromArgb(95, 0, 127), Color.FromArgb(111, 63, 127), Color.FromArgb(57, 0, 76), Color.FromArgb(66, 38, 76),
			Color.FromArgb(28, 0, 38), Color.FromArgb(33, 19, 38), Color.FromArgb(255, 0, 255), Color.FromArgb(255, 127, 255),
			Color.FromArgb(165, 0, 165), Color.FromArgb(165, 82, 165), Color.FromArgb(127, 0, 127), Color.FromArgb(127, 63, 127),
			Color.FromArgb(76, 0, 76), Color.FromArgb(76, 38, 76), Color.FromArgb(38, 0, 38), Color.FromArgb(38, 19, 38),
			Color.FromArgb(255, 0, 191), Color.FromArgb(255, 127, 223), Color.FromArgb(165, 0, 124), Color.FromArgb(165, 82, 145),
			Color.FromArgb(127, 0, 95), Color.FromArgb(127, 63, 111), Color.FromArgb(76, 0, 57), Color.FromArgb(76, 38, 66),
			Color.FromArgb(38, 0, 28), Color.FromArgb(38, 19, 33), Color.FromArgb(255, 0, 127), Color.FromArgb(255, 127, 191),
			Color.FromArgb(165, 0, 82), Color.FromArgb(165, 82, 124), Color.FromArgb(127, 0, 63), Color.FromArgb(127, 63, 95),
			Color.FromArgb(76, 0, 38), Color.FromArgb(76, 38, 57), Color.FromArgb(38, 0, 19), Color.FromArgb(38, 19, 28),
			Color.FromArgb(255, 0, 63), Color.FromArgb(255, 127, 159), Color.FromArgb(165, 0, 41), Color.FromArgb(165, 82, 103),
			Color.FromArgb(127, 0, 31), Color.FromArgb(127, 63, 79), Color.FromArgb(76, 0, 19), Color.FromArgb(76, 38, 47),
			Color.FromArgb(38, 0, 9), Color.FromArgb(38, 19, 23), Color.FromArgb(51, 51, 51), Color.FromArgb(80, 80, 80),
			Color.FromArgb(105, 105, 105), Color.FromArgb(130, 130, 130), Color.FromArgb(190, 190, 190), Color.FromArgb(255, 255, 255)
		};

		/// <summary>
		/// Finds the nearest palette entry by scanning all 256 entries of AciColors and keeping the
		/// index with the smallest straight-line RGB distance, so the result always lies in 0 to
		/// 255 and is never 256. Only a strictly smaller distance replaces the best so far, so ties
		/// keep the lower index. Pure red (255,0,0) matches index 1 at distance 0, and the
		/// identical entry at index 10 is never chosen. White likewise resolves to 7 rather than
		/// 255. Example: (250,5,5) is sqrt(75) ≈ 8.66 from index 1, and that is the answer.
		/// </summary>
		private int RgbToAci(int r, int g, int b)
		{
			// This overload sets alpha to 255, and GetColorDistance ignores alpha anyway, so only
			// the three channels affect the match. FromArgb throws ArgumentException for any
			// argument outside 0 to 255. The only caller here passes the byte channels of a Color,
			// which always fit.
			Color target = Color.FromArgb(r, g, b);
			int bestIndex = 0;
			// Starting from double.MaxValue means the first entry is always accepted, since no
			// distance exceeds about 441.67. After that, bestIndex only ever moves to a closer
			// entry.
			double minDistance = double.MaxValue;

			// Linear search: each call computes 256 distances, with no caching of earlier lookups.
			for (int i = 0; i < AciColors.Length; i++)
			{
				double dist = GetColorDistance(target, AciColors[i]);
				// The strict comparison is what makes duplicates resolve to their earliest index.
				// With <=, red would map to 10 and white to 255 instead of 1 and 7.
				if (dist < minDistance)
				{
					minDistance = dist;
					bestIndex = i;
				}
			}

			// Every index returned is valid for AciToColor, so a round trip through both methods
			// gives back a palette colour rather than the original RGB.
			return bestIndex;
		}

		/// <summary>
		/// The colour of an index colour; indexes outside the map give black.
		/// </summary>
		public Color AciToColor(int aci)
		{
			// The palette holds exactly 256 entries, so valid input is 0 to 255. The value 256,
			// which DXF uses for BYLAYER as in the header's $CECOLOR, falls outside and gets entry
			// 0, as do negative values.
			if (aci < 0 || aci >= AciColors.Length)
				return AciColors[0];
			return AciColors[aci];
		}

		/// <summary>
		/// Euclidean distance in RGB space, with alpha ignored. Each channel difference lies in
		/// −255 to 255, so the sum of squares is at most 3 × 65025 = 195075 and fits in an int.
		/// Black to white gives sqrt(195075) ≈ 441.67, the largest possible result.
		/// </summary>
		private double GetColorDistance(Color color1, Color color2)
		{
			// Color.R and its siblings are bytes, but the subtraction is done in int, so a
			// negative difference such as 0 − 255 = −255 stays negative instead of wrapping.
			// Squaring removes the sign.
			int r = color1.R - color2.R;
			int g = color1.G - color2.G;
			int b = color1.B - color2.B;
			return Math.Sqrt(r * r + g * g + b * b);
		}

		/// <summary>
		/// Writes an X and Y pair as two groups: baseCode with X, then baseCode + 10 with Y,
		/// following the DXF rule that a coordinate's Y code is its X code plus 10. With baseCode
		/// 10 the codes are 10 and 20; with 11 they are 11 and 21. No Z group (30 or 31) is
		/// written, so every point goes out as 2D.
		/// </summary>
		public void WritePoint(StreamWriter writer, int baseCode, Point2D p)
		{
			// Code lines get a two-space prefix whatever their width, so 10 is written as "  10".
			// This differs from the right-aligned three-character codes in the template strings.
			writer.WriteLine("  " + baseCode.ToString());
			// InvariantCulture keeps "." as the decimal separator. Under a locale that uses
			// commas, 2.5 would otherwise come out as "2,5" and would not read as a number in the
			// file.
			writer.WriteLine(p.x.ToString(CultureInfo.InvariantCulture));
			// baseCode is an int passed by value, so this change stays local to the call.
			baseCode += 10;
			writer.WriteLine("  " + baseCode.ToString());
			writer.WriteLine(p.y.ToString(CultureInfo.InvariantCulture));
		}

		/// <summary>
		/// Writes a single numeric group: the code line, then the double in invariant culture.
		/// Integer arguments such as 1 or 0 are converted to double and still print as "1" and "0",
		/// without a decimal point.
		/// </summary>
		public void WriteValue(StreamWriter writer, int code, double d)
		{
			writer.WriteLine("  " + code.ToString());
			writer.WriteLine(d.ToString(CultureInfo.InvariantCulture));
		}

		/// <summary>
		/// Appends the layer (group 8) and colour (group 62) of e to the entity most recently
		/// started on the writer. The colour is the RGB value DB.m_PenMgr gives for e, reduced by
		/// RgbToAci to the nearest palette index, so a colour missing from the palette is
		/// approximated: (250,5,5) is written as 1 and (128,128,128) as 8. DB and e are passed by
		/// ref only to forward them; this method does not reassign either.
		/// </summary>
		public void WriteProperties(StreamWriter writer, ref DBase DB, ref Entity e)
		{
			writer.WriteLine("  8");
			// The layer is written as the ToString text of whatever GetLayer returns. The LAYER
			// table in dxfR2000SectionOne defines only layer "0".
			writer.WriteLine(e.GetLayer().ToString());

			// The pen manager decides the RGB value. Only its R, G and B channels are used below,
			// so any alpha it carries is dropped.
			Color c = DB.m_PenMgr.GetColor(ref e);

			// RGB to ACI mapping logic
			// We will map RGB to the nearest ACI color to ensure the DXF is readable everywhere.
			int aci = RgbToAci(c.R, c.G, c.B);

			// Group 62 takes the palette index computed just above, which is always in 0 to 255.
			writer.WriteLine("  62");
			// The WriteLine(int) overload prints the index as plain digits, for example 7 for
			// white.
			writer.WriteLine(aci);
		}

		/// <summary>
		/// Starts an entity. It writes group 0 with the entity type, group 5 with the handle, then
		/// the AcDbEntity subclass marker and the marker given by classname. Nothing else is
		/// written in between, so all later groups for the entity (layer, colour, geometry) fall
		/// under classname. This call must come before the other writers for the same entity,
		/// because the group 0 line is what begins it; groups written earlier would attach to the
		/// previous entity.
		/// </summary>
		public void WriteEntityHeaderR2000(StreamWriter writer, string entityType, string classname, int handle)
		{
			writer.WriteLine("  0");
			writer.WriteLine(entityType);
			writer.WriteLine("  5");
			// The "X" format writes uppercase hexadecimal without leading zeros: 255 becomes "FF"
			// and 32 becomes "20". Handles must be unique within a file, and the templates already
			// use handles such as 1 to A, C, D, 10, 12, 14 to 16, 1C to 21, 31 and 4A to 4E. For
			// example, 32 would produce "20", the handle of the *Model_Space BLOCK. The header's
			// $HANDSEED is 20000 in hexadecimal.
			writer.WriteLine(handle.ToString("X"));
			writer.WriteLine("100");
			writer.WriteLine("AcDbEntity");
			// classname is written exactly as given, and the data groups that follow are read as
			// belonging to that subclass.
			writer.WriteLine("100");
			writer.WriteLine(classname);

		}

		/// <summary>
		/// Writes the geometry groups of e according to its kind, after WriteEntityHeaderR2000 has
		/// started the entity. The r2000 flag selects the R2000 layout or the older one. R2000 adds
		/// the AcDbArc and AcDbText markers and writes a polyline as a vertex count followed by
		/// 10/20 pairs; the older layout writes a polyline with separate VERTEX entities and a
		/// closing SEQEND. Kinds not listed, plus MTEXT and BITMAP, add nothing. Only INSERT writes
		/// layer and colour here, and only INSERT uses DB.
		/// </summary>
		public void WriteEntityPointsAndSettings(StreamWriter writer, ref DBase DB, ref Entity e, ref EntList el, bool r2000)
		{
			int kind = e.GetKind();
			// The switch compares the int kind against the enum values cast to int, so each case
			// needs the cast.
			switch (kind)
			{
				// A line is written as two points: the start as groups 10 and 20, the end as
				// groups 11 and 21.
				case (int)Constants.enumEntityKind.LINE:
					WritePoint(writer, 10, e.GetPoint(0));
					WritePoint(writer, 11, e.GetPoint(1));
					break;

				// A point entity is a single 10/20 pair taken from point 0.
				case (int)Constants.enumEntityKind.POINT:
					WritePoint(writer, 10, e.GetPoint(0));
					break;

				case (int)Constants.enumEntityKind.ARC:
					// The cast assumes an entity of kind ARC is an Arc2D. Any other runtime type
					// makes it throw InvalidCastException.
					Arc2D a = (Arc2D)e;
					double r = 0.0, sa = 0.0, ea = 0.0;
					Point2D cp;

					// GetArcData returns false when it cannot supply the arc's data. In that case
					// the method returns before writing any arc group, so the entity the header
					// started has no centre, radius or angles.
					if (a.GetArcData(out cp, out r, out sa, out ea) == true)
					{
						double ang1, ang2;

						// take care of case reversed arc
						if (ea < 0)
						{
							// ea is used as a signed sweep added to sa. A negative sweep runs
							// clockwise, so the endpoints are swapped to the range sa + ea to sa,
							// which DXF draws counterclockwise. Example: sa = π/2 and ea = −π/2
							// give ang1 = 0 and ang2 = π/2, written as 0 and 90 degrees.
							ang1 = sa + ea;
							ang2 = sa;
						}
						else
						{
							// A zero or positive sweep keeps its direction: sa = 0 and ea = π give
							// 0 to 180 degrees. Neither branch wraps the angles into 0 to 2π, so
							// sa = 3π/2 and ea = π are written as 270 and 450.
							ang1 = sa;
							ang2 = sa + ea;
						}

						// The centre and radius use the circle groups 10, 20 and 40. They come
						// before the AcDbArc marker, where R2000 places them under the circle
						// subclass.
						WritePoint(writer, 10, cp);
						WriteValue(writer, 40, r);
						// The subclass marker goes only into R2000 output. It separates the centre
						// and radius from the arc-only groups 50 and 51 that follow.
						if (r2000)
						{
							writer.WriteLine("100");
							writer.WriteLine("AcDbArc");
						}
						// DXF stores arc angles in degrees, so both are converted from radians.
						// Group 50 is the start angle and 51 the end angle, and the arc runs
						// counterclockwise from 50 to 51.
						WriteValue(writer, 50, Math2D.RadToDeg(ang1));
						WriteValue(writer, 51, Math2D.RadToDeg(ang2));
					}
					else return;
					break;

				// A circle is stored as its centre (point 0) and a point on its rim (point 1). The
				// radius is the Math2D.Dist value between them, so centre (0,0) with rim point
				// (3,4) writes a radius of 5.
				case (int)Constants.enumEntityKind.CIRCLE:
					WritePoint(writer, 10, e.GetPoint(0));
					double radius = Math2D.Dist(e.GetPoint(0), e.GetPoint(1));
					WriteValue(writer, 40, radius);
					break;

				case (int)Constants.enumEntityKind.PLINE_POLY:
					// The point count is read once and used both for group 90 and as the loop
					// bound.
					int icount = e.GetPointCount();
					// R2000 layout: group 90 holds the vertex count and group 70 a flag of 0,
					// which leaves the polyline open. One 10/20 pair per vertex follows, in point
					// order. With no points, the count written is 0 and no pairs follow.
					if (r2000)
					{
						// The count comes before the coordinates so a reader knows how many 10/20
						// pairs belong to this entity. It is written with the same two-space
						// prefix as every other code line.
						writer.WriteLine("  90");
						writer.WriteLine(icount);
						writer.WriteLine("  70");
						// The flag is written as the int 0, so no closing bit is ever set here,
						// even when the first and last points are equal.
						writer.WriteLine(0);
						for (int i = 0; i < icount; i++)
						{
							Point2D p = e.GetPoint(i);
							WritePoint(writer, 10, p);
						}
					}
					else
					{
						// Older layout: 66 = 1 announces that vertex entities follow, 70 = 0
						// leaves the polyline open, and a 10/20 pair of (0,0) fills the polyline's
						// own location, which holds no vertex data.
						writer.WriteLine("  66");
						writer.WriteLine("1");
						writer.WriteLine("  70");
						writer.WriteLine(0);
						WritePoint(writer, 10, new Point2D(0.0, 0.0));

						// Each point becomes its own VERTEX entity carrying only a 10/20 pair,
						// with no handle, layer or colour of its own.
						int count = e.GetPointCount();
						for (int i = 0; i < count; i++)
						{
							writer.WriteLine("  0");
							writer.WriteLine("VERTEX");
							Point2D p = e.GetPoint(i);
							WritePoint(writer, 10, p);
						}

						// SEQEND ends the vertex sequence announced by 66 = 1. Any entity written
						// afterwards is read as separate from the polyline.
						writer.WriteLine("  0");
						writer.WriteLine("SEQEND");
					}
					break;

				// Block reference. Layer and colour come first, then the insertion point, the
				// block name in group 2, the X and Y scales in 41 and 42, a fixed Z scale of 1 in
				// 43, and the rotation in degrees in 50.
				case (int)Constants.enumEntityKind.INSERT:
					// As with the arc, this cast assumes that kind INSERT always means an Insert2D
					// instance.
					Insert2D ins = (Insert2D)e;
					string name = ins.GetName();
					double sx = ins.GetScaleX();
					double sy = ins.GetScaleY();
					double angle = ins.GetAngle();

					// Unlike every other kind, an insert gets its layer and colour from this
					// method, so they appear before its geometry.
					WriteProperties(writer, ref DB, ref e);
					WritePoint(writer, 10, e.GetPoint(0));
					writer.WriteLine("  2");
					// The name is written as given. A DXF reader looks it up among the blocks in
					// the BLOCKS section, and the blocks template defines only *Model_Space and
					// *Paper_Space.
					writer.WriteLine(name);
					WriteValue(writer, 41, sx);
					WriteValue(writer, 42, sy);
					// The Z scale is always 1, since inserts here are 2D. The int literal is
					// widened to the double parameter.
					WriteValue(writer, 43, 1);
					// The stored angle is in radians, so π/2 is written as 90.
					WriteValue(writer, 50, Math2D.RadToDeg(angle));
					break;

				case (int)Constants.enumEntityKind.TEXT:
					// Text entities are cast to Text2D to read their string, height and angle.
					Text2D t = (Text2D)e;

					// export the first line of multi-line text as DXF does not support
					// multi-line text
					string[] lines = t.GetText().Split(new[] { "\r\n", "\r", "\n" }, StringSplitOptions.None);
					// Only the first line of the text is written. Split always returns at least
					// one element, so lines[0] always exists. "\r\n" is listed first so that a
					// CRLF counts as one break: "AB\r\nCD" gives "AB".
					string text = lines[0];

					// Height goes to group 40. The angle is read in radians and converted to
					// degrees for group 50.
					double h = t.GetHeight();
					double ang = t.GetAngle();
					WritePoint(writer, 10, e.GetPoint(0));
					WriteValue(writer, 40, h);
					writer.WriteLine("  1");
					writer.WriteLine(text);
					WriteValue(writer, 50, Math2D.RadToDeg(ang));

					// Group 41 = 1 is the width factor and 51 = 0 the oblique angle, both fixed.
					// Group 7 names STANDARD, a style the STYLE table in dxfR2000SectionOne
					// defines. Group 71 = 0 sets no backward or upside-down flags.
					WriteValue(writer, 41, 1);
					WriteValue(writer, 51, 0);
					writer.WriteLine("  7");
					writer.WriteLine("STANDARD");
					writer.WriteLine("  71");
					writer.WriteLine("0");
					// In R2000 mode the AcDbText marker is written last, after all of the data
					// groups above.
					if (r2000)
					{
						writer.WriteLine("100");
						writer.WriteLine("AcDbText");
					}
					break;

				// MTEXT and BITMAP are handled by writing nothing, so such an entity keeps only
				// what the header already wrote.
				case (int)Constants.enumEntityKind.MTEXT:
				case (int)Constants.enumEntityKind.BITMAP:
					break;
			}
		}
	}
}
