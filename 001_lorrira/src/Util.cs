/*
 * Static helpers for a drawing tool. They label the Windows version, convert angles through
 * Math2D, swap decimal separators in typed numbers, and parse a typed distance or point. They also
 * split strings, take apart paths, create folders and rename matching files to .bak. ReadPoint
 * splits input with GetToken and parses each part with ReadDist. ReadDist reads the separator
 * setting from DB.m_ToolMgr and uses DecimalToCommaSeparator before parsing.
 */
using System;
using System.IO;
using System.Collections;

using System.Collections.Generic;
using System.Resources;
using System.Windows.Forms;

namespace lorrira
{
    public class Util
    {
        /// <summary>
        /// Maps Win32NT major and minor version numbers to a label, so 6.1 gives "Win7". Any other
        /// platform or version pair returns the empty string.
        /// </summary>
        static public string GetOS()
        {
            string os = "";

            System.OperatingSystem osInfo = System.Environment.OSVersion;

            System.Version osVersion = osInfo.Version;

            if (osInfo.Platform == System.PlatformID.Win32NT && osVersion.Major == 5 && osVersion.Minor == 1)
            {
                os = "WinXP/32";
            }
            else if (osInfo.Platform == System.PlatformID.Win32NT && osVersion.Major == 5 && osVersion.Minor == 2)
            {
                os = "WinXP/64";
            }
            else if (osInfo.Platform == System.PlatformID.Win32NT && osVersion.Major == 6 && osVersion.Minor == 0)
            {
                os = "Vista";
            }
            else if (osInfo.Platform == System.PlatformID.Win32NT && osVersion.Major == 6 && osVersion.Minor == 1)
            {
                os = "Win7";
            }

            return os;
        }



        static public double ToRad(double degAng)
        {
            return Math2D.DegToRad(degAng);
        }
        static public double ToDeg(double radAng)
        {
            return Math2D.RadToDeg(radAng);
        }

        /// <summary>
        /// Only acts when the period setting is false. Commas and periods trade places through a
        /// '?' placeholder, then spaces become commas, so "1.5 2,5" becomes "1,5 2?5", then "1,5
        /// 2.5", then "1,5,2.5".
        /// </summary>
        static public void CommaToDecimalSeparator(bool DecimalSeparatorPeriod, ref string Input)
        {
            //replace "." with "," 
            if (DecimalSeparatorPeriod == false) 
            {
                //comma style, so change all commas to something else
                Input = Input.Replace(',', '?');
                //change all '.' to ','
                Input = Input.Replace('.', ',');
                //change the '?' back to '.'
                Input = Input.Replace('?', '.');
                //change any spaces to commas
                Input = Input.Replace(' ', ',');
            }
        }

        /// <summary>
        /// Unlike CommaToDecimalSeparator, commas already in the text are left as they are, so
        /// "2.5" becomes "2,5" and "1,2" stays "1,2".
        /// </summary>
        static public void DecimalToCommaSeparator(bool DecimalSeparatorPeriod, ref string Input)
        {
            //replace "." with ","
            if (DecimalSeparatorPeriod == false)
            {
                Input = Input.Replace('.', ',');
            }        
        }

        /// <summary>
        /// Null or empty text gives 0. Other text is parsed by double.Parse with the current
        /// culture, which throws a FormatException when the text is not a number.
        /// </summary>
        public static double ReadDist(ref DBase DB, string sDist)
        {
            double dDist = 0;

            if (string.IsNullOrEmpty(sDist)) return dDist;
            
            DecimalToCommaSeparator(DB.m_ToolMgr.m_DecimalSeparatorPeriod, ref sDist);            

            dDist = double.Parse(sDist);

            return dDist;
        }


        /// <summary>
        /// Returns false with dpNew at (0,0) only when both tokens are missing. For "5" there is no
        /// second token, so the polar branch runs with distance 5. For "3,4" the cartesian branch
        /// gives (3,4) with HasX and HasY set. For ",4" the x token is empty, so x reads 0 in the
        /// cartesian branch.
        /// </summary>
        public static bool ReadPoint(ref DBase DB, string Input, out Point2D dpNew, Point2D dpDown, Point2D dpCrosshairPt, out PointInfo PtInfo)
        {
            PtInfo = new PointInfo();
            dpNew = new Point2D(0, 0);
            // GetToken returns null for an index past the last token, which is how a single value
            // leaves sY empty.
            string sX = GetToken(Input, ",", 0);
            string sY = GetToken(Input, ",", 1);

            //if no entry, error
            if (string.IsNullOrEmpty(sX) && string.IsNullOrEmpty(sY))
            {
                return false;
            }

            //else if polar input, compute a new pt based on angle from the first point entered
            else if (!string.IsNullOrEmpty(sX) && string.IsNullOrEmpty(sY))  
            {
                double Dist = Util.ReadDist(ref DB, sX);                
                // The new point is taken from Math2D using dpDown, the crosshair point, the
                // distance and an angle of 0.0.
                dpNew = Math2D.PolarPointFromBacksight(dpDown, dpCrosshairPt, Dist, 0.0);

                PtInfo.HasX = true;
                PtInfo.HasY = false;
                PtInfo.X = Dist;
            }
            //else it is a regular cartesian dim, so return it
            else  
            {
                dpNew.x = Util.ReadDist(ref DB, sX);
                dpNew.y = Util.ReadDist(ref DB, sY);

                PtInfo.HasX = true;
                PtInfo.HasY = true;
                PtInfo.X = dpNew.x;
                PtInfo.Y = dpNew.y;
            }

            return true;
        }

        /// <summary>
        /// Replaces the delimiter with a backtick and splits on that, so delimiters of several
        /// characters work, but backticks already in the text also split. For example,
        /// GetToken("a,b", ",", 1) gives "b", and index 2 gives null.
        /// </summary>
        public static string GetToken(string str, string Delim, int Index)
        {
            string result = null;
            
            str = str.Replace(Delim, "`");
            string[] s = str.Split('`');
            if (Index < s.Length)
            {
                result = s[Index];
            }
            return result;
        }

        public static void MessageBeep()
        {
            System.Media.SystemSounds.Beep.Play();
        }

        public static string JustName(string str)
        {
            if (str == null) return "";
            return Path.GetFileNameWithoutExtension(str);
        }

        public static string JustNameExt(string str)
        {
            if (str == null) return "";
            return Path.GetFileName(str);
        }

        public static string JustPath(string str)
        {
            if (str == null) return "";
            // A backslash is always appended. For a bare file name with no folder,
            // GetDirectoryName gives an empty string, so the result is just "\".
            return Path.GetDirectoryName(str) + "\\";
        }

        /// <summary>
        /// Returns true only when a new folder was created, and false for null or a folder that
        /// already exists.
        /// </summary>
        public static bool CreateFolder(string Path)
        {
            if (Path == null) return false;
            
            if (!(System.IO.Directory.Exists(Path)))
            {
                //Create a new subfolder under the current active folder
                System.IO.Directory.CreateDirectory(Path);
                return true;
            }
            return false;
            
        }

        /// <summary>
        /// The list holds full paths from the top folder only. ext is used as a search pattern such
        /// as "*.txt".
        /// </summary>
        public static void CollectFiles(out ArrayList List, string path, string ext)
        {
            List = new ArrayList();
            string[] fileEntries = System.IO.Directory.GetFiles(path, ext, System.IO.SearchOption.TopDirectoryOnly);

            int EntryCount = fileEntries.Length;
            for (int i = 0; i < EntryCount; i++)
            {
                string sFile = fileEntries[i];
                List.Add(sFile);
            }
        }

        /// <summary>
        /// Each matching file is moved, not deleted, to the same folder and name with a .bak
        /// extension. File.Move throws if that .bak file already exists.
        /// </summary>
        public static  void DeleteAllFiles(string path, string ext)
        {
            
            ArrayList List = new ArrayList();
            CollectFiles(out List, path, ext);
            foreach (String elem in List)
            {
                string fileName = elem;
                string fileNameNew = Util.JustPath(elem) + Util.JustName(elem) + ".bak";

                System.IO.File.Move(fileName, fileNameNew);
            }
            
        }

    }

}
