/*
 * Keeps a list of layer records, each holding a name, color, type and show, thaw and locked flags,
 * and addresses layers by their position in the list. Both LayerMgr constructors fill the list
 * with LAYER_MAX numbered layers, so named constants such as BOUNDARY or TRACELAYER can be used as
 * positions right away. Add then overwrites a record that is in range or appends one beyond the
 * end. Getters and setters ignore positions outside the list and return a fixed default.
 */
using System.Collections.Generic;
namespace lorrira
{
    /// <summary>
    /// One layer's settings. The fields are public and LayerMgr changes them in place, so every
    /// holder of the same record sees the change.
    /// </summary>
    [System.Serializable]
    public class LayerRec
    {
        public string m_Name;
        public int m_Index;
        public int m_Color;
        public int m_Type;
        public bool m_Show;
        public bool m_Thaw;
        public bool m_Locked;

        /// <summary>
        /// Marks index, color and type as unset with -1 and makes the layer shown, thawed and
        /// unlocked.
        /// </summary>
        private LayerRec() // hidden constructor
        {
            m_Name = "";
            m_Index = -1;
            m_Color = -1;
            m_Type = -1;
            m_Show = true;
            m_Thaw = true;
            m_Locked = false;
        }

        public LayerRec(string name, int index, int color, int type, bool show, bool thaw, bool locked)
        {
            Init(name, index, color, type, show, thaw, locked);
        }

        private void Init(string name, int index, int color, int type, bool show, bool thaw, bool locked)
        {
            m_Name = name;
            m_Index = index;
            m_Color = color;
            m_Type = type;
            m_Show = show;
            m_Thaw = thaw;
            m_Locked = locked;
        }
    }
    [System.Serializable]
    public class LayerMgr
    {
        /// <summary>
        /// Number of layers each constructor creates before any copying or adding.
        /// </summary>
        public static int LAYER_MAX = 1024;
        /// <summary>
        /// Layer numbers used as positions in m_LayerList. All lie below LAYER_MAX, so each names a
        /// layer that exists after construction.
        /// </summary>
        public const int BOUNDARY = 1;
        public const int TURNPOINTS = 2;
        public const int CURVEPOINTS = 3;
        public const int NOTCHES = 4;
        public const int GRADEREFLINE = 5;
        public const int MIRRORLINE = 6;
        public const int GRAINLINE = 7;
        public const int INTERNALLINE = 8;
        public const int STRIPELINE = 9;
        public const int PLAIDLINE = 10;
        public const int INTERNALCUTOUT = 11;
        public const int DRILLHOLE = 13;
        public const int SEWLINE = 14;
        public const int DRILLHOLE2 = 15;
        public const int SYMBOLS = 16;
        public const int BIASGRAINLINE = 17;
        public const int FOLDLINE = 18;
        public const int TEXT = 19;
        public const int DARTLEG = 20;
        public const int SPECS = 21;
        public const int MATCHPTS = 22;
        public const int STARTPTS = 23;
        public const int LIFTPLUNGE = 24;
        public const int SYMMSTARTPTS = 25;
        public const int SYMMENDPTS = 26;
        public const int INTERNALPTS = 27;
        public const int POINTGRADE = 28;
        public const int CIRCLE = 29;
        public const int RULES = 30;
        public const int MARKERS = 31;
        public const int MARKERTEXT = 32;
        public const int MARKERFOLDLINE = 33;
        public const int STYLETEXT = 34;
        public const int GUIDES = 35;
        public const int STRIPES = 36;
        public const int GRID = 37;
        public const int CLIENT = 38;


        public const int TNOTCH = 80;
        public const int CASTLENOTCH = 81;
        public const int CHECKNOTCH = 82;
        public const int UNOTCH = 83;
        public const int VALIDBOUNDARY = 84;
        public const int VALIDINTERNALLINE = 85;
        public const int VALIDINTERNALCUTOUT = 86;
        public const int VALIDSEWLINE = 87;

        public const int PRINTLAYER = 88;
        public const int PNGLAYER = 89;
        public const int TRACELAYER = 90;


        /// <summary>
        /// The position in this list is the layer number that getters and setters use. m_Index is
        /// set to the same number by the constructors, but no lookup shown here reads it.
        /// </summary>
        public List<LayerRec> m_LayerList;

        /// <summary>
        /// Builds the default layers first and then replaces each with a separate copy, so changes
        /// to the new manager do not change lmIn. Layers in lmIn beyond LAYER_MAX are appended.
        /// </summary>
        public LayerMgr(LayerMgr lmIn)
        {
            m_LayerList = new List<LayerRec>();

            for (int i = 0; i < LAYER_MAX; i++)
            {
                AddLayer(i, i.ToString());
            }

            for (int i = 0; i < lmIn.m_LayerList.Count; i++)
            {
                LayerRec lr = (LayerRec)lmIn.m_LayerList[i];
                LayerRec copy = new LayerRec(lr.m_Name, lr.m_Index, lr.m_Color, lr.m_Type, lr.m_Show, lr.m_Thaw, lr.m_Locked);
                if (i < m_LayerList.Count)
                {
                    m_LayerList[i] = copy;
                }
                else
                {
                    m_LayerList.Add(copy);
                }
            }
        }

        public LayerMgr()
        {
            m_LayerList = new List<LayerRec>();

            // Each AddLayer call appends, because i equals the current count and so is never in
            // range; this gives layers named "0", "1" and so on.
            for (int i = 0; i < LAYER_MAX; i++)
            {
                AddLayer(i, i.ToString());
            }
        }

        /// <summary>
        /// True only for 0 &lt;= index &lt; count; an empty list always gives false.
        /// </summary>
        public bool InRange(int index)
        {
            if (m_LayerList.Count == 0)
            {
                return false;
            }
            if (index >= 0)
            {
                if (index < m_LayerList.Count)
                {
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Searches by name, ignoring case. On a miss it returns false with index set to 0, so
        /// callers must test the result before using index.
        /// </summary>
        public bool Find(ref int index, string name)
        {
            index = 0;
            name = name.ToLower();
            for (int i = 0; i < m_LayerList.Count; i++)
            {
                if (m_LayerList[i].m_Name.ToLower() == name)
                {
                    index = i;
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Compares names exactly, unlike Find: "Layer" and "layer" count as different names here.
        /// </summary>
        public bool LayerExists(string name)
        {
            for (int i = 0; i < m_LayerList.Count; i++)
            {
                if (m_LayerList[i].m_Name == name)
                {
                    return true;
                }
            }
            return false;
        }

        public int Add(string name, int index, int color, int type)
        {
            return Add(name, index, color, type, true, true, false);
        }

        /// <summary>
        /// Returns the entity's layer number and leaves the list unchanged.
        /// </summary>
        public int Add(Entity e)
        {
            return e.GetLayer();
        }

        /// <summary>
        /// Returns -1 if any layer already has this exact name; since default names are numbers as
        /// text, adding a layer named "12" returns -1 unless that name was changed first. An index
        /// in range overwrites that record and returns the index. Any other index appends and
        /// returns the new count: with 1024 layers, index 2000 appends at position 1024, stores
        /// m_Index 2000 and returns 1025.
        /// </summary>
        public int Add(string name, int index, int color, int type, bool show, bool thaw, bool locked)
        {
            if (LayerExists(name))
            {
                return -1;
            }

            if (InRange(index))
            {
                LayerRec lr = (LayerRec)m_LayerList[index];

                lr.m_Name = name;
                lr.m_Index = index;
                lr.m_Color = color;
                lr.m_Type = type;
                lr.m_Show = show;
                lr.m_Thaw = thaw;
                lr.m_Locked = locked;

                return index;
            }
            LayerRec r = new LayerRec(name, index, color, type, show, thaw, locked);

            m_LayerList.Add(r);

            return m_LayerList.Count;
        }

        public int AddLayer(int index, string Name)
        {
            return Add(Name, (int)index, -1, -1, true, true, false);
        }

        public int AddLayer(int index, string Name, int color)
        {
            return Add(Name, (int)index, color, -1, true, true, false);
        }

        /// <summary>
        /// Returns the stored name, the index as text when the name is empty, or "" for an index
        /// out of range.
        /// </summary>
        public string GetLayerName(int index)
        {
            if (InRange(index))
            {

                LayerRec lr = (LayerRec)m_LayerList[index];
                string str = string.Format("{0}", index);
                if (lr.m_Name != "")
                {
                    str = lr.m_Name;
                }
                return str;
            }
            return "";
        }

        /// <summary>
        /// An index out of range is ignored.
        /// </summary>
        public void SetLayerState(int index, bool Display)
        {
            if (InRange(index))
            {
                LayerRec lr = (LayerRec)m_LayerList[index];
                lr.m_Show = Display;
            }
        }

        /// <summary>
        /// Returns false, meaning hidden, for an index out of range.
        /// </summary>
        public bool GetLayerState(int index)
        {
            if (InRange(index))
            {
                LayerRec lr = (LayerRec)m_LayerList[index];
                return lr.m_Show;
            }
            return false;
        }
        /// <summary>
        /// An index out of range is ignored.
        /// </summary>
        public void SetLocked(int index, bool locked)
        {
            if (InRange(index))
            {
                LayerRec lr = (LayerRec)m_LayerList[index];
                lr.m_Locked = locked;
            }
        }

        public bool GetLocked(int index)
        {
            if (InRange(index))
            {
                LayerRec lr = (LayerRec)m_LayerList[index];
                return lr.m_Locked;
            }
            return false;
        }

        /// <summary>
        /// Scans DB with FirstValid and NextValid and returns true at the first entity on this
        /// layer. An index out of range or an empty database gives false.
        /// </summary>
        public bool GetLayerHasData(ref DBase DB, int index)
        {
            if (InRange(index))
            {
                if (DB.FirstValid( out Entity e))
                {
                    do
                    {
                        if (e.GetLayer() == index)
                        {
                            return true;
                        }
                    } while (DB.NextValid( out e));
                }
            }
            return false;
        }

        /// <summary>
        /// Returns 0 for an index out of range, while a layer left at its default color holds -1.
        /// </summary>
        public int GetColor(int index)
        {
            if (InRange(index))
            {
                LayerRec lr = (LayerRec)m_LayerList[index];
                return lr.m_Color;
            }
            return 0;
        }
    }
}
