/*
 * Keeps named symbol definitions, each an EntList carrying its own name and base point. Name
 * lookups ignore case by comparing upper-cased names and take the first match. NewDef refuses a
 * name that already exists. AppendNumberToName and ComputeUniqueDefName produce a free name by
 * adding or raising a numeric dash suffix until no definition uses it.
 */
using System;
using System.Collections.Generic;

namespace lorrira
{
    // Symbol definitions
    [Serializable]
    public class SymDefs : List<EntList>
    {
        public SymDefs()
        {

        }

        /// <summary>
        /// Returns a new Point2D built from the definition's base point, or (0,0) when the index is
        /// out of range.
        /// </summary>
        public Point2D GetBasePoint(int i)
        {
            Point2D Base = new Point2D(0, 0);

            if (InRange(i))
                Base = new Point2D(this[i].m_Base);

            return Base;
        }

        public int GetDefCount()
        {
            return this.Count;
        }

        public bool InRange(int index)
        {
            if (index >= 0 && index < this.Count)
                return true;
            else
                return false;
        }

        /// <summary>
        /// Name is set empty and the result is false when the index is out of range.
        /// </summary>
        public bool GetDefName(int index, out string Name)
        {
            Name = "";

            if (InRange(index))
            {
                EntList el = this[index];
                Name = el.m_Name;
                return true;
            }
            return false;
        }

        /// <summary>
        /// Returns false without adding anything when the name, ignoring case, is already taken.
        /// </summary>
        public bool NewDef(string name, Point2D basePoint)
        {
            EntList el = null;
            if (Find(out el, name))
                return false;

            el = new EntList(name, basePoint);
            Add(el);

            return true;
        }

        /// <summary>
        /// The new definition holds Clone results rather than el's own entities. A name clash
        /// returns false and adds nothing.
        /// </summary>
        public bool NewDef(string name, Point2D basePoint, ref EntList el)
        {
            EntList elO = null;
            if (Find(out elO, name))
                return false;

            elO = new EntList(name, basePoint);

            // append the entlist (copy to la la land)
            foreach (Entity e in el)
            {
                Entity E2 = e.Clone();
                elO.Add(ref E2);
            }

            Add(elO);

            return true;
        }

        /// <summary>
        /// Removes only the first case-insensitive match and reports whether one was found.
        /// </summary>
        public bool RemoveDef(string Name)
        {
            int Count = this.Count;
            string S = Name.ToUpper();

            for (int i = 0; i < Count; i++)
            {
                string S1 = this[i].GetName().ToUpper();

                if (S == S1)
                {
                    RemoveAt(i);
                    return true;
                }
            }

            return false;
        }

        // retrieval
        public bool GetDef(out EntList eList, string DefName)
        {
            return Find(out eList, DefName);
        }

        /// <summary>
        /// Returns -1 when no definition has the name.
        /// </summary>
        public int GetDefIndex(string DefName)
        {
            int i;
            int C = this.Count;
            string S = DefName.ToUpper();

            for (i = 0; i < C; i++)
            {
                string S1 = this[i].GetName().ToUpper();

                if (S == S1)
                {
                    return i;
                }
            }

            return -1;
        }

        public void SetDefName(int Index, string DefName)
        {
            int Count = this.Count;
            if (Index >= 0 && Index < Count)
            {
                this[Index].m_Name = DefName;
            }
        }

        // utils
        public bool Find(out EntList e, string DefName)
        {
            e = null;

            int i;
            int Count = this.Count;
            string S = DefName.ToUpper();

            for (i = 0; i < Count; i++)
            {
                EntList ee = this[i];
                string S1 = ee.GetName().ToUpper();

                if (S == S1)
                {
                    e = ee;

                    return true;
                }
            }

            return false;
        }

        public bool HasDef(string Name)
        {
            int Count = this.Count;
            string S = Name.ToUpper();

            for (int i = 0; i < Count; i++)
            {
                string S1 = this[i].GetName().ToUpper();

                if (S == S1)
                    return true;
            }

            return false;
        }

        // for symbol naming
        static public int FindDashIndexFromLast(string theName)
        {
            int nameLength = theName.Length;
            for (int i = (nameLength - 1); i >= 0; i--)
            {
                if (theName[i] == '-')
                {
                    return i;
                }
            }

            return -1;
        }

        /// <summary>
        /// True only when the dash is past position 0, at least one character follows it, and every
        /// following character is a digit. "BOLT-12" passes, while "-5" and "BOLT-" fail.
        /// </summary>
        static bool IsItADashFollowedByAllDigits(string str, int dashIndex)
        {
            int nameLength = str.Length;
            if (dashIndex > 0 && dashIndex < (nameLength - 1) && str[dashIndex] == '-')
            {
                for (int i = dashIndex + 1; i < nameLength; i++)
                {
                    if (!System.Char.IsDigit(str[i]))
                    {
                        return false;
                    }
                }

                return true;
            }

            return false;
        }

        /// <summary>
        /// A valid numeric suffix is raised by one, so "BOLT-12" becomes "BOLT-13" and "P-007"
        /// becomes "P-8". Any other name gets "-1" appended, so "A-B" becomes "A-B-1". If the
        /// digits cannot be converted, for example a value too large for Int32, the catch also
        /// appends "-1".
        /// </summary>
        static public string AppendNumberToName(string theName)
        {
            string returnString = "";

            try
            {
                int i = FindDashIndexFromLast(theName);
                if (i >= 0)
                {
                    if (IsItADashFollowedByAllDigits(theName, i))
                    {
                        string numStr = "";

                        int nameLength = theName.Length;
                        {
                            for (int k = i + 1; k < nameLength; k++)
                            {
                                numStr = numStr + theName[k];
                            }
                        }

                        int num = System.Convert.ToInt32(numStr);
                        num++;
                        for (int j = 0; j <= i; j++)
                        {
                            returnString = returnString + theName[j];
                        }

                        returnString = returnString + num;
                    }
                    else
                    {
                        returnString = theName + "-1";
                    }
                }
                else
                {
                    returnString = theName + "-1";
                }
            }
            catch
            {
                returnString = theName + "-1";
            }

            return returnString;
        }

        /// <summary>
        /// Loops until the name is free. With BOLT and BOLT-1 defined, "BOLT" becomes "BOLT-1" and
        /// then "BOLT-2".
        /// </summary>
        public string ComputeUniqueDefName(string startName)
        {
            string returnName = startName;

            while (true == HasDef(returnName))
            {
                returnName = AppendNumberToName(returnName);
            }

            return returnName;
        }
    }
}
