/*
 * Holds the state of one drawing and the operations on it: the main entity list, symbol
 * definitions, layers, pens, undo, the view pipeline, selection and print tiles, all kept in
 * public fields that other code reads directly. Most entity navigation goes through GetEntList,
 * which picks either the main list or the symbol definition named by m_DefSectionName, depending
 * on m_EntitySection. Each EntList keeps a current-index cursor that First, Next, Prev and Last
 * move, so hit-test searches save and restore that cursor around their own walks. Symbol
 * definitions can be built from entity lists, optionally sorted so that lines and arcs form one
 * connected chain of a chosen winding, with notch inserts spliced into that chain. Undoable edits
 * follow the shown order of InitUndo first, then MarkOriginalUndo for the originals and AddNewUndo
 * for the results.
 */
using System;
using System.Collections.Generic;
using CADEngine.NET;
using System.Windows.Forms;

namespace lorrira
{
    public class DBase
    {
        /// <summary>
        /// The two marks are negative, so they never equal any of the operation codes 0 to 4 below.
        /// </summary>
        public const int UNDO_MARK = -1;
        public const int PURGE_MARK = -2;
        /// <summary>
        /// Operation codes handed to UndoMgr.InitUndo; TransformSelectedMakeUndoable uses OP_ADD
        /// for copies and OP_MODIFY for moves.
        /// </summary>
        public const int OP_ADD = 0;
        public const int OP_ERASE = 1;
        public const int OP_MODIFY = 2;
        public const int OP_ADD_DEFINITION = 3;
        public const int OP_ADD_DEFINITION_MODIFY_OBJECT = 4;

        // undo operations for InitUndo
        public static class UndoType
        {
            /// <summary>
            /// Equal to OP_ADD, so passing either value to InitUndo starts the same kind of undo
            /// step.
            /// </summary>
            public const int UNDO_NEW = OP_ADD;
        }
        /// <summary>
        /// Filled with a fixed table of named patterns in Init; nothing in this class adds to it
        /// later.
        /// </summary>
        public LinetypeDefArray m_Linetypes;
        /// <summary>
        /// The drawing's own entities. GetBounds, FindObject, the selection walks and the purge and
        /// truncate methods use this list directly, while most navigation methods go through
        /// GetEntList.
        /// </summary>
        public EntList m_EntList;
        public SymDefs m_SymDefs;
        public UndoMgr m_UndoMgr;
        public LayerMgr m_LayerMgr;
        public PenMgr m_PenMgr;
        public Settings m_Vars;
        public SystemSettings m_Sys;
        public ToolMgr m_ToolMgr;
        public Pipeline m_Pipeline;
        public string m_PreviousImagePath;
        public bool m_PurgeObjects;
        public string m_PrevCmdString;
        public bool m_PrintMode;
        /// <summary>
        /// Null after Init and after DrawingModified; when a buffer exists it owns a bitmap that
        /// DrawingModified disposes.
        /// </summary>
        public BackBufferInfo m_BackBuffer;
        public SelMgr m_SelMgr;
        public TileMgr m_TileMgr;
        /// <summary>
        /// When true, Add and GetEntList work on m_EntList; when false they work on the symbol
        /// definition named by m_DefSectionName.
        /// </summary>
        public bool m_EntitySection;
        /// <summary>
        /// Name of the symbol definition that receives entities while m_EntitySection is false; an
        /// empty name means Add stores the entity in no list.
        /// </summary>
        public string m_DefSectionName;
        /// <summary>
        /// Cursor for FirstDefName and NextDefName; it is shared, so two interleaved walks over the
        /// definition names disturb each other.
        /// </summary>
        public int m_CurrentDefIndex;
        public bool m_LayerDisplayInSymDefs;
        public bool m_RefPointOnlyForTextBoundsCompute;
        public bool m_UsePrintPreviewLockedExtents;
        /// <summary>
        /// GetBounds returns a copy of this rectangle instead of the entity bounds while
        /// m_UsePrintPreviewLockedExtents is true.
        /// </summary>
        public BRect2D m_PrintPreviewLockedExtents;
        public BRect2D m_WhiteArea;
        /// <summary>
        /// Read and cleared by ComputeDrawingHash: a true value makes the next call return 0 and
        /// resets the flag to false.
        /// </summary>
        public bool m_DrawingModified;
        public bool m_fillDisplay;
        public BRect2D m_PageRect;
        public BRect2D m_BigPageRect;
        // Paperspace stuff
        public EntList m_PaperA;

        /// <summary>
        /// Set to null by Init; nothing in this class assigns it afterwards.
        /// </summary>
        public CADEngine.NET.CADControl m_CAD;
        public BRect2D m_brView;
        public string m_ReprintString;

        /// <summary>
        /// Renames a definition and repoints every Insert2D in the current list that used the old
        /// name. It returns false without changing anything when newName already exists or when
        /// oldName is not found. The old name is upper-cased before both lookups, while newName is
        /// checked and stored exactly as passed.
        /// </summary>
        public bool RenameSymbolDef(string oldName, string newName)
        {
            oldName = oldName.ToUpper();
            if (m_SymDefs.HasDef(newName))
            {
                return false;
            }
            if (m_SymDefs.HasDef(oldName))
            {
                // The definition keeps its index; only the name stored at that index changes.
                int defIndex = m_SymDefs.GetDefIndex(oldName);
                m_SymDefs.SetDefName(defIndex, newName);
                // Now we need to walk the entitylist for insert 2d entities and see if any have that as their name.
                EntList list = GetEntList();
                // GetEntList is used, so inside a definition section only that definition's
                // entities are scanned, not the main drawing.
                int count = list.GetCount();
                for (int i = 0; i < count; i++)
                {
                    Entity item = list[i];
                    if (item.GetKind() == Kind.kInsert2D)
                    {
                        Insert2D insertobj = (Insert2D)item;
                        string name = insertobj.GetName();
                        name = name.ToUpper();
                        // Insert names are upper-cased before the comparison, so an insert named
                        // "door" matches an old name given as "Door".
                        if (oldName == name)
                        {
                            insertobj.SetName(newName);
                        }
                    }
                }
                // True as soon as the definition itself is renamed, even when no insert referred
                // to it.
                return true;
            }
            return false;
        }


        /// <summary>
        /// Builds every manager and collection afresh and resets the section, print and display
        /// flags, so a DBase starts with the main entity list as its target section. Both
        /// constructors call it first.
        /// </summary>
        private void Init()
        {
            m_ReprintString = "";
            m_brView = new BRect2D();
            m_EntList = new EntList();
            m_SymDefs = new SymDefs();
            m_UndoMgr = new UndoMgr();
            m_LayerMgr = new LayerMgr();
            m_PenMgr = new PenMgr();
            m_Vars = new Settings();
            m_Sys = new SystemSettings();
            m_ToolMgr = new ToolMgr();
            m_Pipeline = new Pipeline();
            m_BackBuffer = null;
            m_SelMgr = new SelMgr();
            m_EntitySection = true;
            m_DefSectionName = "";
            m_CurrentDefIndex = 0;
            m_CAD = null;
            m_LayerDisplayInSymDefs = false;
            m_RefPointOnlyForTextBoundsCompute = false;
            m_fillDisplay = true;
            m_PrintMode = false;
            m_UsePrintPreviewLockedExtents = false;
            m_PrintPreviewLockedExtents = new BRect2D();
            m_TileMgr = new TileMgr();
            m_Linetypes = new LinetypeDefArray();
            // Hard code add the linetypes (so we don't have to figure out reading/writing from a text file).
            m_Linetypes.Add(new LinetypeDef("TYPE___1", "_________ _________ _________", .87, -.13));
            m_Linetypes.Add(new LinetypeDef("TYPE___2", "_______    _______    _______", .65, -.35));
            m_Linetypes.Add(new LinetypeDef("TYPE___3", "_____     _____     _____     ", .5, -.5));
            m_Linetypes.Add(new LinetypeDef("TYPE___4", "____       ____       ____    ", .35, -.65));
            // Each definition gives a name, a text picture of the pattern and a run of values
            // whose signs alternate between positive and negative; the zero entries line up with
            // the dots in the picture, and the number of values varies from two to eight.
            m_Linetypes.Add(new LinetypeDef("DASHDOT", "______  .  ______  .  ______", .6, -.2, 0, -.2));
            m_Linetypes.Add(new LinetypeDef("TYPE___6", "______  _  ______  _  ______", .6, -.15, .1, -.15));
            m_Linetypes.Add(new LinetypeDef("DIVIDE", "______ . . ______ . . ______", .6, -0.133, 0, -0.134, 0, -0.133));
            m_Linetypes.Add(new LinetypeDef("TYPE___8", "______ _ _ ______ _ _ ______", .6, -.08, .08, -.08, .08, -.08));
            m_Linetypes.Add(new LinetypeDef("DOT", ". . . . . . . . . . . . . . .", 0, -.1));
            m_Linetypes.Add(new LinetypeDef("DASHED", "__ __ __ __ __ __ __ __ __ __ __", .24, -.08));
            m_Linetypes.Add(new LinetypeDef("HIDDEN", "__ __ __ __ __ __ __ __ __ __ __ __", .115, -.05));
            m_Linetypes.Add(new LinetypeDef("CENTER", "_ __________ _ __________ _ __________", .115, -.07, 1.01, -.07));
            m_Linetypes.Add(new LinetypeDef("PHANTOM", "__________ _ _ __________ _ _ __________", .99, -.05, .115, -.05, .115, -.05));
            m_Linetypes.Add(new LinetypeDef("BORDER", "______  ______  .  ______  ______  .  ", .6, -.2, .6, -.2, 0, -.2));
            m_Linetypes.Add(new LinetypeDef("COLD___W", "_________ _ _________ _ _________", .85, -.05, .05, -.05));
            m_Linetypes.Add(new LinetypeDef("HOT____W", "________ _ _ ________ _ _ ________", .75, -.05, .05, -.05, .05, -.05));
            m_Linetypes.Add(new LinetypeDef("RETURN_W", "______ _ _ _ ______ _ _ _ ______", .65, -.05, .05, -.05, .05, -.05, .05, -.05));
            m_Linetypes.Add(new LinetypeDef("VENT____", "__ __ __ __ __ __ __ __ __ __ __", .125, -.08));
            m_Linetypes.Add(new LinetypeDef("PL____X1", "_________ __ __ _________ __ __ ", 1.0, -.08, .13, -.08, .13, -.08));
            m_Linetypes.Add(new LinetypeDef("PL____X2", "____________________ __ __ ", 2.0, -.08, .13, -.08, .13, -.08));
            m_Linetypes.Add(new LinetypeDef("PL____X3", "______________________________ __ __", 3.0, -.08, .13, -.08, .13, -.08));
            m_Linetypes.Add(new LinetypeDef("CL____X1", "_ ____________ _ ____________", .05, -.05, 1.18, -.05));
            m_Linetypes.Add(new LinetypeDef("CL____X2", "_ _______________________ _", .05, -.05, 2.35, -.05));
            m_Linetypes.Add(new LinetypeDef("CL____X3", "_ ________________________________________ _", .05, -.05, 4.7, -.05));
            m_Linetypes.Add(new LinetypeDef("FL____X1", "___ _ _ _ ___ _ _ _ ___ _ _ _ ___ _ _ _ ___", .3, -.05, .05, -.05, .05, -.05, .05, -.05));
            m_Linetypes.Add(new LinetypeDef("FL____X2", "______ _ _ _ ______ _ _ _ ______ _ _ _ ______", .6, -.05, .05, -.05, .05, -.05, .05, -.05));
            m_Linetypes.Add(new LinetypeDef("FL____X3", "____________ _ _ _ ____________ _ _ _ ____________", 1.2, -.05, .05, -.05, .05, -.05, .05, -.05));
            m_Linetypes.Add(new LinetypeDef("PAVED_RD", "____________ ____________ ____________ ____________", 1.22, -.08));
            m_Linetypes.Add(new LinetypeDef("GRAVELRD", "_______ _______ _______ _______", .72, -.08));
            m_Linetypes.Add(new LinetypeDef("DIRT__RD", "____ ____ ____ ____ ____ ____ ____ ____ ____ ____", .42, -.08));
            m_Linetypes.Add(new LinetypeDef("TIE_LINE", "__ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __", .05, -.03));
            m_Linetypes.Add(new LinetypeDef("DITS__X1", "__ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __", .01, -.03));
            m_Linetypes.Add(new LinetypeDef("DITS__X2", "__ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __", .01, -.05));
            m_Linetypes.Add(new LinetypeDef("DITS__X3", "__ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __ __", .01, -.08));
            m_Linetypes.Add(new LinetypeDef("DOTS__X1", ".....................................................", 0, -.05));
            m_Linetypes.Add(new LinetypeDef("DOTS__X2", ".....................................................", 0, -.08));
            m_Linetypes.Add(new LinetypeDef("DOTS__X3", ".....................................................", 0, -.13));
            m_Linetypes.Add(new LinetypeDef("WATER_X1", "___ . ___ . ___ . ___ . ___ . ___ . ___ . ___ . ___ . ___", .3, -.08, .01, -.08));
            m_Linetypes.Add(new LinetypeDef("WATER_X2", "______ . ______ . ______ . ______ . ______ . ______ . ______", .6, -.08, .01, -.08));
            m_Linetypes.Add(new LinetypeDef("WATER_X3", "____________ . ____________ . ____________ . ____________", 1.2, -.08, .01, -.08));
            m_Linetypes.Add(new LinetypeDef("GAS___X1", "___ .. ___ .. ___ .. ___ .. ___ .. ___ .. ___ .. ___", .3, -.08, .01, -.08, .01, -.08));
            m_Linetypes.Add(new LinetypeDef("GAS___X2", "______ .. ______ .. ______ .. ______ .. ______ .. ______", .6, -.08, .01, -.08, .01, -.08));
            m_Linetypes.Add(new LinetypeDef("GAS___X3", "____________ .. ____________ .. ____________ .. ____________", 1.2, -.08, .01, -.08, .01, -.08));
            m_Linetypes.Add(new LinetypeDef("SAN___X1", "___ ... ___ ... ___ ... ___ ... ___ ... ___ ... ___ ...", .3, -.08, .01, -.08, .01, -.08, .01, -.08));
            m_Linetypes.Add(new LinetypeDef("SAN___X2", "______ ... ______ ... ______ ... ______ ... ______ ...", .6, -.08, .01, -.08, .01, -.08, .01, -.08));
            m_Linetypes.Add(new LinetypeDef("SAN___X3", "____________ ... ____________ ... ____________", 1.2, -.08, .01, -.08, .01, -.08, .01, -.08));
            m_Linetypes.Add(new LinetypeDef("BORDR_X1", "___ ___ . ___ ___ . ___ ___ . ___ ___ . ___ ___ . ___ ___", .3, -.08, .3, -.08, .01, -.08));
            m_Linetypes.Add(new LinetypeDef("BORDR_X2", "______ ______ . ______ ______ . ______ ______ . ______ ______ . ___ ___", .6, -.08, .6, -.08, .01, -.08));
            m_Linetypes.Add(new LinetypeDef("BORDR_X3", "____________ ____________ . ____________ ____________ . ____________ ____________", 1.2, -.08, 1.2, -.08, .01, -.08));
        }

        /// <summary>
        /// Starts an empty drawing with default managers and the fixed linetype table.
        /// </summary>
        public DBase()
        {
            Init();
        }

        /// <summary>
        /// Runs Init first and then replaces the default layer manager it created with one built
        /// from the given data, so the order of these two steps matters.
        /// </summary>
        public DBase(LayerMgr assignThisLayerMgrData, bool LayerDisplayInSymDefs)
        {
            Init();
            m_LayerMgr = new LayerMgr(assignThisLayerMgrData);
            m_LayerDisplayInSymDefs = LayerDisplayInSymDefs;
        }

        /// <summary>
        /// Disposes the cached back-buffer bitmap and drops the reference. The null checks cover
        /// both a missing buffer and a buffer without a bitmap. It does not touch
        /// m_DrawingModified.
        /// </summary>
        public void DrawingModified()
        {
            // Dump the backbuffer
            if (m_BackBuffer != null && m_BackBuffer.m_Bitmap != null)
            {
                m_BackBuffer.m_Bitmap.Dispose();
            }
            m_BackBuffer = null;
        }

        /// <summary>
        /// Collects into A the definition names used by every non-erased entity in m_EntList,
        /// leaving each entity to add its own names. A class cannot pass this by ref, so a local
        /// copy of the reference is passed instead; the same pattern appears throughout the class.
        /// </summary>
        private void ComputeUsedDefs(ref HashSet<string> A)
        {
            DBase thisDBase = this;
            int nCount = m_EntList.GetCount();

            for (int i = 0; i < nCount; i++)
            {
                Entity e = m_EntList.Get(i);
                if (!e.IsErased())
                {
                    e.ComputeUsedDefs(ref thisDBase, ref A);
                }
            }
        }

        /// <summary>
        /// Deletes every symbol definition that no live entity in the main list refers to. Only
        /// entities of m_EntList are asked, through ComputeUsedDefs, so a definition used only
        /// inside another definition counts as used only if the entity reports nested names.
        /// </summary>
        public void RemovedUnusedDefs()
        {
            HashSet<string> usedDefs = new HashSet<string>();
            // Find out what symdefs are actually in use by OUR DBase.
            ComputeUsedDefs(ref usedDefs);

            // Compute the defs we have at the moment.
            StringArray defsWeHave = new StringArray();
            // The names are gathered before any removal, so the removal loop never reads
            // definitions by index while their set is changing.
            int defCount = m_SymDefs.GetDefCount();
            for (int i = 0; i < defCount; i++)
            {
                string defName;
                if (m_SymDefs.GetDefName(i, out defName))
                {
                    defsWeHave.Add(defName);
                }
            }

            for (int i = 0; i < defCount; i++)
            {
                string currentDef = defsWeHave[i];
                // HashSet<string> compares names case-sensitively by default, so a definition
                // named "A" is removed if entities reported only "a".
                if (!usedDefs.Contains(currentDef))
                {
                    m_SymDefs.RemoveDef(currentDef);
                }
            }
        }


        /// <summary>
        /// Turns a device rectangle given by its upper-left corner and size into lower-left and
        /// upper-right corners, then passes those together with the pipeline's current world
        /// corners to SetWorld2D.
        /// </summary>
        public void SetPipeline(Point2D DeviceUpperLeft, double DeviceSizeWidth, double DeviceSizeHeight)
        {
            Point2D WorldNewLL = new Point2D();
            WorldNewLL.x = DeviceUpperLeft.x;
            // Device y grows downward, so the lower-left corner lies one height below the
            // upper-left. Example: upper-left (0,0), size 800 by 600 gives lower-left (0,600) and
            // upper-right (800,0).
            WorldNewLL.y = DeviceUpperLeft.y + DeviceSizeHeight;

            Point2D WorldNewUR = new Point2D();
            WorldNewUR.x = WorldNewLL.x + DeviceSizeWidth;
            WorldNewUR.y = DeviceUpperLeft.y;

            Point2D ll = m_Pipeline.GetWorldLL();
            Point2D ur = m_Pipeline.GetWorldUR();

            m_Pipeline.SetWorld2D(WorldNewLL, WorldNewUR, ll, ur);
        }

        /// <summary>
        /// Returns a cheap fingerprint of what is visible, so a caller can compare two values to
        /// decide whether a redraw is needed. If m_DrawingModified is set, the call clears it and
        /// returns 0 without scanning.
        /// </summary>
        public int ComputeDrawingHash()
        {
            if (m_DrawingModified == true)
            {
                m_DrawingModified = false;
                return 0;
            }

            LayerMgr lmgr = this.m_LayerMgr;
            double hashVal = 0;
            int count = m_EntList.Count;
            for (int i = 0; i < count; i++)
            {
                Entity e = m_EntList[i];
                // Only valid entities on visible layers contribute, so hiding a layer changes the
                // result.
                if (e.IsValid() && lmgr.GetLayerState(e.GetLayer()))
                {
                    int hash = e.GetHashCode();
                    if (e.IsSelected())
                    {
                        // Doubling the hash of selected entities makes a change in selection alone
                        // change the sum.
                        hash = hash << 1;
                    }
                    // The sign alternates with the list position, so reordering entities can
                    // change the result. Example: hash 5 at index 0, selected, and hash 3 at index
                    // 1 give 10 - 3 = 7. The index counts skipped entities too.
                    if (i % 2 == 0)
                    {
                        hashVal+=hash;
                    }
                    else
                    {
                        hashVal-=hash;
                    }
                }
            }
            // The sum is built in a double so that many int hashes cannot overflow while adding
            // up; the final value wraps into the int range (a plain cast of a larger double gives
            // one value for every drawing).
            return unchecked((int)(long)hashVal);
        }

        /// <summary>
        /// Pixel distance below which FindObject, FindTwoObjects and FindClosestPoint accept a hit.
        /// It starts at 10 and changes when FindClosestPoint is passed a nonzero tolerance.
        /// </summary>
        public int GetPixelSearchTolerance()
        {
            return m_PixelSearchTolerance;
        }
        int m_PixelSearchTolerance = 10;

        public int GetEntityCount()
        {
            return GetEntList().GetCount();
        }

        /// <summary>
        /// Empties the main list, resets undo history and clears the purge flag. Symbol definitions
        /// are kept; ClearAll is the method that clears those too.
        /// </summary>
        public void RemoveAll()
        {
            m_EntList.Clear();
            m_UndoMgr.Init();
            SetPurge(false);
        }

        public void SetDrawingName(string Name)
        {
            m_Vars.m_DrawingName = Name;
        }

        public string GetDrawingName()
        {
            return m_Vars.m_DrawingName;
        }

        public int GetCurrentColor()
        {
            return m_Vars.m_Color;
        }

        public void SetCurrentColor(int color)
        {
            m_Vars.m_Color = color;
        }

        public int GetCurrentLayer()
        {
            return m_Vars.m_Layer;
        }

        public void SetCurrentLayer(int layer)
        {
            m_Vars.m_Layer = layer;
        }

        /// <summary>
        /// Registers the entity with the layer manager and then stores it in the current section.
        /// In a definition section, the definition is created on first use with the entity's first
        /// point as its base point.
        /// </summary>
        public void Add(ref Entity e)
        {
            // The layer manager is told about the entity even when the entity is not stored in any
            // list below.
            m_LayerMgr.Add(e);

            if (m_EntitySection)
            {
                m_EntList.Add(ref e);
            }
            else
            {
                // With an empty section name the entity is dropped after layer registration;
                // nothing records it.
                if (!String.IsNullOrEmpty(m_DefSectionName) == true)
                {
                    EntList el = null;
                    // Find and GetDef are both used: Find to decide whether the definition must be
                    // created, GetDef to fetch the list to append to.
                    if (!m_SymDefs.Find(out el, m_DefSectionName))
                    {
                        m_SymDefs.NewDef(m_DefSectionName, e.GetPoint(0));
                    }
                    if (m_SymDefs.GetDef(out el, m_DefSectionName))
                    {
                        if (el != null)
                        {
                            el.Add(e);
                        }
                    }
                }
            }
        }

        public bool LayerOK(int layer)
        {
            return m_LayerMgr.GetLayerState(layer);
        }

        public bool IsLayerLocked(int layer)
        {
            return m_LayerMgr.GetLocked(layer);
        }

        /// <summary>
        /// Resolves the list that navigation works on: the main list in the entity section,
        /// otherwise the current definition's list. It falls back to the main list when no
        /// definition of that name exists.
        /// </summary>
        private EntList GetEntList()
        {
            if (m_EntitySection)
            {
                return m_EntList;
            }
            EntList entlist = null;
            if (this.GetSymEntList(out entlist, m_DefSectionName))
            {
                return entlist;
            }
            return m_EntList;
        }

        public bool GetEntityByHandle(out Entity e, int Handle)
        {
            return GetEntList().Get(out e, Handle);
        }

        public bool First(out Entity e)
        {
            return GetEntList().First(out e);
        }

        public int GetCurrentIndex()
        {
            return GetEntList().GetCurrentIndex();
        }

        public void SetCurrentIndex(int Index)
        {
            GetEntList().SetCurrentIndex(Index);
        }

        public bool Next(out Entity e)
        {
            return GetEntList().Next(out e);
        }

        /// <summary>
        /// Moves the current list's cursor to its first entity and, if that one is erased, on to
        /// the next non-erased one. It returns false when the list is empty or holds only erased
        /// entities.
        /// </summary>
        public bool FirstValid(out Entity e)
        {
            if (GetEntList().First(out e))
            {
                if (!e.IsErased())
                {
                    return true;
                }
                else
                {
                    return NextValid(out e);
                }
            }
            return false;
        }

        public bool IsAnythingSelected()
        {
            Entity e = null;
            return FirstSelected(out e);
        }

        /// <summary>
        /// Finds the first entity that is neither erased nor unselected. The first step reads
        /// m_EntList, while NextSelected advances through GetEntList; in the entity section both
        /// are the same list.
        /// </summary>
        public bool FirstSelected(out Entity e)
        {
            if (m_EntList.First(out e))
            {
                if (!e.IsErased() && e.IsSelected())
                {
                    return true;
                }
                else
                {
                    return NextSelected(out e);
                }
            }
            return false;
        }

        public bool Last(out Entity e)
        {
            return GetEntList().Last(out e);
        }

        public bool LastValid(out Entity e)
        {
            if (GetEntList().Last(out e))
            {
                if (!e.IsErased())
                {
                    return true;
                }
                else
                {
                    return PrevValid(out e);
                }
            }
            return false;
        }

        /// <summary>
        /// Steps the cursor forward until a non-erased entity is reached; on false the cursor has
        /// run off the end and e holds whatever the last Next produced.
        /// </summary>
        public bool NextValid(out Entity e)
        {
            if (Next(out e))
            {
                do
                {
                    if (!e.IsErased())
                    {
                        return true;
                    }
                }
                while (Next(out e));
            }
            return false;
        }

        /// <summary>
        /// Same walk as NextValid, but an entity must also be selected to stop the walk.
        /// </summary>
        public bool NextSelected(out Entity e)
        {
            if (Next(out e))
            {
                do
                {
                    if (!e.IsErased() && e.IsSelected())
                    {
                        return true;
                    }
                }
                while (Next(out e));
            }
            return false;
        }

        public bool Prev(out Entity e)
        {
            return GetEntList().Prev(out e);
        }

        public bool PrevValid(out Entity e)
        {
            if (Prev(out e))
            {
                do
                {
                    if (!e.IsErased())
                    {
                        return true;
                    }
                }
                while (Prev(out e));
            }
            return false;
        }

        /// <summary>
        /// Starts a walk over definition names at index 0; the walk ends when GetDefName returns
        /// false for an index.
        /// </summary>
        public bool FirstDefName(out string Name)
        {
            m_CurrentDefIndex = 0;
            return m_SymDefs.GetDefName(m_CurrentDefIndex, out Name);
        }

        /// <summary>
        /// Advances the shared index before reading, so it must follow a FirstDefName call to begin
        /// at the start.
        /// </summary>
        public bool NextDefName(out string Name)
        {
            m_CurrentDefIndex++;
            return m_SymDefs.GetDefName(m_CurrentDefIndex, out Name);
        }

        /// <summary>
        /// Index of the last entity in the main list, or -1 when the list is empty.
        /// </summary>
        public int EndOfDrawing()
        {
            return m_EntList.Count - 1;
        }

        /// <summary>
        /// Sums the bounds of every non-erased entity on a visible layer in the current list. It
        /// moves that list's cursor and does not restore it, and an empty result is whatever a
        /// default BRect2D holds.
        /// </summary>
        public BRect2D ComputeBounds()
        {
            DBase dBase = this;
            BRect2D brdResult = new BRect2D();
            Entity e = null;
            if (FirstValid(out e))
            {
                do
                {
                    if (LayerOK(e.GetLayer()))
                    {
                        BRect2D brd = e.GetBounds(ref dBase);
                        brdResult += brd;
                    }
                }
                while (NextValid(out e));
            }
            return brdResult;
        }

        /// <summary>
        /// Creates a definition from clones of the given entities in their given order. An existing
        /// name is replaced when Overwrite is set; otherwise a message box is shown and false is
        /// returned with nothing changed.
        /// </summary>
        public Boolean AddSymDef(string Name, Point2D basePoint, ref EntList List, Boolean Overwrite)
        {
            if (m_SymDefs.HasDef(Name))
            {
                if (Overwrite)
                {
                    m_SymDefs.RemoveDef(Name);
                }
                else
                {
                    MessageBox.Show(String.Format("{0} already exists", Name));
                    return false;
                }
            }
            m_SymDefs.NewDef(Name, basePoint);
            EntList newDef;
            m_SymDefs.Find(out newDef, Name);

            // A default Matrix is used as the identity, so the clones keep the source coordinates
            // and the source list is not shared with the definition.
            Matrix m = new Matrix();
            for (int i = 0; i < List.Count; i++)
            {
                Entity copy = List[i].Clone(m);
                newDef.Add(ref copy);
            }
            return true;
        }

        /// <summary>
        /// Reorders Objs in place so that each entity is followed by the one GeomUtils reports as
        /// closest to it within Epsilon, forming a chain that starts at index 0. It returns the
        /// index of the last entity linked into the chain. Example: five entities where links are
        /// found after indices 0 and 1 but not after 2 return 2.
        /// </summary>
        public int ChainLinkEntitiesStartAtIndex0(ref EntList Objs, double Epsilon)
        {
            int lastThatWasLinkedToTheChain = 0;
            int count = Objs.GetCount();
            // Only positions up to Count-2 look for a successor. A list of one or zero entities
            // skips the loop and returns 0, which callers read as a full chain for a single
            // entity.
            for (int i = 0; i < (count - 1); i++)
            {
                double distance = 1e+36;
                int ClosestEntityIndex = GeomUtils.FindClosestEntity(i, ref Objs, out distance, Epsilon);
                if (distance < Epsilon)
                {
                    Entity old = Objs[i + 1];
                    Entity closest = Objs[ClosestEntityIndex];

                    // The found entity is swapped into position i+1, and the entity that was there
                    // takes its old slot, so no entity is lost or duplicated.
                    Objs[i + 1] = closest;
                    Objs[ClosestEntityIndex] = old;

                    lastThatWasLinkedToTheChain = (i + 1);
                }
                else
                {
                    // The first gap ends the chain; later entities stay in whatever order the
                    // swaps left them.
                    return lastThatWasLinkedToTheChain;
                }
            }
            return lastThatWasLinkedToTheChain;
        }

        /// <summary>
        /// Returns the index of the first entity in list order lying within eps of p, not the
        /// nearest one; index stays -1 when none qualifies.
        /// </summary>
        private bool ClosestEntityToPoint(Point2D p, ref EntList sortList, double eps, out int index)
        {
            index = -1;
            DBase currentDbase = this;
            for (int sortIx = 0; sortIx < sortList.Count; sortIx++)
            {
                double d = sortList[sortIx].DistanceToPoint(ref currentDbase, p);
                if (d < eps)
                {
                    index = sortIx;
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Linear scan over the pairs checking the second value, which BreakEntitiesAtNotchPoints
        /// uses as an entity index.
        /// </summary>
        bool IsSecondElementInSet(HashSet<(int, int)> set, int value)
        {
            foreach ((int First, int Second) in set)
            {
                if (Second == value)
                {
                    return true;
                }
            }
            return false;
        }


        /// <summary>
        /// Rebuilds sortList so that entities touched by a notch point are replaced by the two
        /// pieces made by breaking them at that point. Untouched entities come first in their
        /// original order, followed by the broken pieces.
        /// </summary>
        private void BreakEntitiesAtNotchPoints(ref EntList sortList, ref EntList notches)
        {
            double eps = 0.01; // One-hundredth of a world unit.

            // 1) Find list of distinct (notch, entity) pairs
            HashSet<(int, int)> indices = new HashSet<(int, int)>();
            {
                // Each notch is matched to the first entity within 0.01 of the notch's first
                // point; notches that touch nothing are ignored.
                for (int i = 0; i < notches.Count; i++)
                {
                    Point2D p = notches[i].GetPoint(0);
                    int ix;
                    if (ClosestEntityToPoint(p, ref sortList, eps, out ix))
                    {
                        indices.Add((i, ix));
                    }
                }
            }

            EntList noNotchesList;
            {
                noNotchesList = new EntList();
                for (int i = 0; i < sortList.Count; i++)
                {
                    // An entity that appears in any pair is left out here and handled in the next
                    // block.
                    if (!IsSecondElementInSet(indices, i))
                    {
                        noNotchesList.Add(sortList[i]);
                    }
                }
            }

            EntList brokenByNotchesList;
            {
                brokenByNotchesList = new EntList();
                foreach ((int NotchIndex, int EntIndex) in indices)
                {
                    Point2D p = notches[NotchIndex].GetPoint(0);
                    Entity e = sortList[EntIndex];
                    Point2D startPoint = e.GetFirstPoint();
                    EntList answer = new EntList();
                    // BreakEntity reports the number of pieces it produced; only a result of 2
                    // counts as a split.
                    int result = GeomUtils.BreakEntity(e, p, p, ref answer);
                    if (result != 2)
                    {
                        brokenByNotchesList.Add(e); // Do not change this entity since it couldn't be split. (It's a circle or a point).
                    }
                    else
                    {
                        HashSet<int> layers = new HashSet<int>();
                        layers.Add(answer[0].GetLayer());
                        layers.Add(answer[1].GetLayer());

                        EntList noSortList2, sortList2;
                        // Sorts the two pieces from the original start point across both pieces'
                        // layers; the pieces are then appended in the order BreakEntity returned
                        // them.
                        SortEntListCore(ref answer, 0.01, startPoint, false, ref layers, out noSortList2, out sortList2);
                        brokenByNotchesList.Add(answer[0]);
                        brokenByNotchesList.Add(answer[1]);
                    }
                }
            }

            // Move noNotchesList entities into sortList
            sortList.Clear();
            for (int i = 0; i < noNotchesList.Count; i++)
            {
                sortList.Add(noNotchesList[i]);
            }
            // All broken entites into sortList
            for (int i = 0; i < brokenByNotchesList.Count; i++)
            {
                sortList.Add(brokenByNotchesList[i]);
            }
        }

        /// <summary>
        /// Same start selection and chaining as SortEntListCore, without the layer filter and the
        /// winding check. It works on clones of every entity: lines and arcs go to sortList, all
        /// else to noSortList. It returns true only when every line and arc joined one chain.
        /// </summary>
        private bool SortEntListNoClockwiseCheck(ref EntList list, double epsilon, Point2D sortStartPoint, out EntList noSortList, out EntList sortList)
        {
            bool success = false;
            noSortList = new EntList();
            sortList = new EntList();
            Matrix m = new Matrix();  // Identity.

            for (int i = 0; i < list.Count; i++)
            {
                Entity clone = list[i].Clone(m);
                int k = clone.GetKind();
                if ((k == lorrira.Kind.kLine2D) || (k == lorrira.Kind.kArc2D))
                {
                    sortList.Add(ref clone);
                }
                else
                {
                    noSortList.Add(ref clone);
                }
            }

            // Sort the list now.
            if (sortList.Count > 0)
            {
                // Picks the entity with an end nearest sortStartPoint and reverses it when its
                // last point is the nearer end. Example: start (0,0), A from (5,0) to (1,0) gives
                // d2 = 1, so A is reversed and distance becomes 1; B from (0.5,0) then gives d1 =
                // 0.5 and wins. A keeps its reversed direction.
                double distance = double.MaxValue;
                int closestEntityIndex = -1;
                for (int i = 0; i < sortList.Count; i++)
                {
                    Entity e = sortList[i];
                    Point2D front = e.GetFirstPoint();
                    Point2D end = e.GetLastPoint();
                    double d1 = Math2D.Dist(front, sortStartPoint);
                    double d2 = Math2D.Dist(end, sortStartPoint);
                    if ((d1 < distance) || (d2 < distance))
                    {
                        closestEntityIndex = i;

                        if (d2 < d1)
                        {
                            e.ReversePoints();
                            distance = d2;
                        }
                        else
                        {
                            distance = d1;
                        }
                    }
                }
                // The chosen entity is swapped to index 0 because the chaining step always starts
                // there.
                if (closestEntityIndex != 0)
                {
                    Entity temp = sortList[0];
                    sortList[0] = sortList[closestEntityIndex];
                    sortList[closestEntityIndex] = temp;
                }

                int lastIndex = ChainLinkEntitiesStartAtIndex0(ref sortList, epsilon);

                // A full chain reaches the last index; any gap leaves lastIndex lower and the
                // result false.
                if (lastIndex == (sortList.Count - 1))
                {
                    success = true;
                }
            }
            return success;
        }

        /// <summary>
        /// Clones list, sends lines and arcs on the given layers to sortList and everything else to
        /// noSortList, then chains the sorted part from the end nearest sortStartPoint. When the
        /// chain is complete it enforces the requested winding. It returns true only for a full
        /// chain with the right winding.
        /// </summary>
        private bool SortEntListCore(ref EntList list, double epsilon, Point2D sortStartPoint, bool clockwise, ref HashSet<int> layers, out EntList noSortList, out EntList sortList)
        {
            bool success = false;
            noSortList = new EntList();
            sortList = new EntList();
            Matrix m = new Matrix();  // Identity.

            // Different versions of SimpleDwg now after v74 do interesting/weird things with entities at elevations...
            // So we make copies of entlist entities since if we do not do that, the process of 'sorting' the entities 
            // (or really detemining adjacency relationships) for the entities can end up 'moving' the 'first'.. points of the entities at issue
            // hence why we make copies.  Only lines and arcs on the given layers take part in the sort.

            for (int i = 0; i < list.Count; i++)
            {
                Entity clone = list[i].Clone(m);
                int layer = clone.GetLayer();
                int k = clone.GetKind();
                if ((layers.Contains(layer)) && ((k == lorrira.Kind.kLine2D) || (k == lorrira.Kind.kArc2D)))
                {
                    sortList.Add(ref clone);
                }
                else
                {
                    noSortList.Add(ref clone);
                }
            }

            // Sort the list now.
            if (sortList.Count > 0)
            {
                double distance = double.MaxValue;
                int closestEntityIndex = -1;
                for (int i = 0; i < sortList.Count; i++)
                {
                    Entity e = sortList[i];
                    Point2D front = e.GetFirstPoint();
                    Point2D end = e.GetLastPoint();
                    double d1 = Math2D.Dist(front, sortStartPoint);
                    double d2 = Math2D.Dist(end, sortStartPoint);
                    if ((d1 < distance) || (d2 < distance))
                    {
                        closestEntityIndex = i;

                        if (d2 < d1)
                        {
                            e.ReversePoints();
                            distance = d2;
                        }
                        else
                        {
                            distance = d1;
                        }
                    }
                }
                if (closestEntityIndex != 0)
                {
                    Entity temp = sortList[0];
                    sortList[0] = sortList[closestEntityIndex];
                    sortList[closestEntityIndex] = temp;
                }

                // Start selection above works the same way as in SortEntListNoClockwiseCheck, so
                // the chain begins at the entity end nearest sortStartPoint.
                int lastIndex = ChainLinkEntitiesStartAtIndex0(ref sortList, epsilon);

                if (lastIndex == (sortList.Count - 1))
                {
                    success = true;
                    // Check 'clockwiseness'
                    List<Point2D> points = new List<Point2D>();
                    for (int i = 0; i < sortList.Count; i++)
                    {
                        Point2D p = sortList[i].GetFirstPoint();
                        points.Add(p);
                    }
                    // The winding is judged from the first point of each chained entity, taken in
                    // chain order.
                    bool isClockwise = GeomUtils.IsClockwise(points);
                    if (clockwise != isClockwise)
                    {
                        // Order inverse, need to reverse all the entites
                        sortList.Reverse();
                        // Reversing the list order alone would leave each entity pointing
                        // backward, so every entity's points are reversed as well to keep the
                        // chain continuous.
                        for (int i = 0; i < sortList.Count; i++)
                        {
                            sortList[i].ReversePoints();
                        }
                        // And redo the clockwise check.
                        points.Clear();
                        for (int i = 0; i < sortList.Count; i++)
                        {
                            points.Add(sortList[i].GetFirstPoint());
                        }
                        isClockwise = GeomUtils.IsClockwise(points);
                        // A second mismatch leaves the reversed chain in sortList but reports
                        // failure.
                        if (clockwise != isClockwise)
                        {
                            // Still wrong
                            success = false;
                        }
                    }
                }
            }
            return success;
        }

        /// <summary>
        /// Sorts the outline, then places each notch symbol found among the unsorted entities into
        /// the chain. Notches go where one of their exploded start points lies on a line or arc.
        /// Other unsorted entities are returned unchanged. It returns false only when the outline
        /// sort fails, and then sortList holds every line and arc on the layers, chained as far as
        /// they linked, and noSortList every other entity, notches included.
        /// </summary>
        public bool SortEntList(ref EntList list, double epsilon, Point2D sortStartPoint, bool clockwise, ref HashSet<int> layers, out EntList noSortList, out EntList sortList)
        {
            // Receives the entities the core sort did not take; the notch inserts among them are
            // split off below.
            EntList localSortList = new EntList();
            sortList = new EntList();
            noSortList = new EntList();
            {
                // Operates on copies of entities in list.
                bool success = SortEntListCore(ref list, epsilon, sortStartPoint, clockwise, ref layers, out localSortList, out sortList);
                // On failure nothing is spliced; noSortList simply takes every unsorted entity,
                // notches included.
                if (!success)
                {
                    noSortList = localSortList;
                    return false;
                }

                EntList notchEntities = new EntList();
                for (int i = 0; i < localSortList.Count; i++)
                {
                    Entity e = localSortList[i];
                   // So long as we don't get more notches, this code works OK.  But to reject the double notches problem - we better just process the notches.
                   if (e.IsNotch())
                    {
                        notchEntities.Add(e);
                    }
                    else
                    {
                        noSortList.Add(e);
                    }
                }
                // Notches are placed one by one, each into the chain as already extended by the
                // notches placed before it.
                foreach (Entity notch in notchEntities)
                {
                    bool result = InsertNotchIntoSortList((Insert2D)notch, ref sortList);
                    if (!result)
                    {
                        // Notches that could not be placed on an entity stay unsorted.
                        noSortList.Add(notch);
                    }
                }
                return true;
            }
        }

        /// <summary>
        /// Returns true when at least one of the points lies within 0.01 of e. The out point is the
        /// qualifying point nearest e's first point; when none qualifies it is (0,0).
        /// </summary>
        private Boolean PointsAreOnEntity(Entity e, List<Point2D> points, out Point2D closestToFirstPoint)
        {
            Boolean result = false;
            DBase Doc = this;

            Point2D eStart = e.GetFirstPoint();
            closestToFirstPoint = new Point2D(0, 0);
            double closestDistance = double.MaxValue;

            double eps = 0.01;
            foreach (Point2D p in points)
            {
                if (e.DistanceToPoint(ref Doc, p) < eps)
                {
                    result = true;
                    double d = Math2D.Dist(eStart, p);
                    if (d < closestDistance)
                    {
                        closestDistance = d;
                        closestToFirstPoint = p;
                    }
                }
            }
            return result;
        }

        /// <summary>
        /// Splits the first line or arc of sortList that lies under one of the notch's exploded
        /// start points, and puts the notch between the two pieces. It returns false, leaving the
        /// chain as before, when nothing could be split. sortList is rebuilt in place, so the
        /// caller's list object sees the result.
        /// </summary>
        private bool InsertNotchIntoSortList(Insert2D notch, ref EntList sortList)
        {
            bool inserted = false;

            DBase thisDocument = this;

            Matrix m = new Matrix();
            List<Point2D> notchPoints = new List<Point2D>();
            EntList explodedNotch;

            // Explode runs with m_ForceExplode set, and the previous value is put back right
            // after, so the setting is changed only for this one call.
            bool OldForceExplodeFlag = thisDocument.m_Sys.m_ForceExplode;
            thisDocument.m_Sys.m_ForceExplode = true;
            notch.Explode(ref thisDocument, out explodedNotch, m);
            thisDocument.m_Sys.m_ForceExplode = OldForceExplodeFlag;

            // Only the first point of each exploded part is used as a candidate position for the
            // notch.
            foreach (Entity e in explodedNotch)
            {
                notchPoints.Add(e.GetFirstPoint());
            }

            if (notchPoints.Count == 0)
            {
                return false; //this strange notch has no lines/arcs!
            }

            EntList newList = new EntList();
            foreach (Entity e in sortList)
            {
                bool entityCanBeSplit = false;
                // Only lines and arcs are candidates; other entities pass through unchanged.
                if ((e.GetKind() == lorrira.Kind.kLine2D) || (e.GetKind() == lorrira.Kind.kArc2D))
                {
                    entityCanBeSplit = true;
                }
                Point2D p;
                // The inserted flag stops the search after one split, so each notch is placed at
                // most once.
                if ((!inserted) && entityCanBeSplit && PointsAreOnEntity(e, notchPoints, out p))
                {
                    EntList brokenE = new EntList();
                    if (GeomUtils.BreakEntity(e, p, p, ref brokenE) == 2)
                    {
                        EntList noSortList, sortList2;
                        // The two pieces are ordered starting from e's first point, so the piece
                        // nearer the chain's previous entity comes first. The pieces are clones
                        // made by that sort.
                        if (SortEntListNoClockwiseCheck(ref brokenE, 0.01, e.GetFirstPoint(), out noSortList, out sortList2))
                        {
                            // have to check both parts, note that noSortList should now be empty and sortList2 should have 2 element - we sorted all elements in our test list
                            // we tested above to see if there are only 2 elements (GeomUtils.BreakEntity(e, p, p, ref brokenE) == 2)
                            newList.Add(sortList2[0]);
                            // The Insert2D itself goes into the chain, not its exploded parts.
                            newList.Add(notch);
                            newList.Add(sortList2[1]);
                            inserted = true;
                        }
                        else
                        {
                            newList.Add(e);
                        }
                    }
                    else
                    {
                        newList.Add(e);
                        //can only break entities in two, other types not allowed.
                    }
                }
                else
                {
                    newList.Add(e);
                }
            }
            // Clearing and refilling keeps the caller's EntList object while replacing its
            // contents.
            sortList.Clear();
            foreach (Entity e in newList)
            {
                sortList.Add(e);
            }
            return inserted;
        }

        /// <summary>
        /// Like AddSymDef, but the entities are first sorted with SortEntList using a fixed 0.01
        /// tolerance. sortOK reports whether the sort succeeded, yet the definition is created
        /// either way, so the return value only tells whether a name clash blocked creation.
        /// </summary>
        public Boolean AddSymDefSorted(string name, Point2D basePoint, Point2D sortStartPoint, bool clockwise, 
            ref EntList list, Boolean overwrite, ref HashSet<int> layers, out Boolean sortOK)
        {
            // Cleared first, so an early return on a name clash also reports sortOK as false.
            sortOK = false;
            if (m_SymDefs.HasDef(name))
            {
                if (overwrite)
                {
                    m_SymDefs.RemoveDef(name);
                }
                else
                {
                    MessageBox.Show(String.Format("{0} already exists", name));
                    return false;
                }
            }
            Matrix m = new Matrix();
            double epsilon = 0.01; // One-hundredth of a world unit.
            EntList noSortList, sortList;
            sortOK = SortEntList(ref list, epsilon, sortStartPoint, clockwise, ref layers, out noSortList, out sortList);
            m_SymDefs.NewDef(name, basePoint);
            EntList newDef;
            m_SymDefs.Find(out newDef, name);
            // Chained entities are stored first and unsorted ones after, so code reading the
            // definition in order meets the outline before anything else.
            for (int i = 0; i < sortList.Count; i++)
            {
                Entity copy = sortList[i].Clone(m);
                newDef.Add(ref copy);
            }
            for (int i = 0; i < noSortList.Count; i++)
            {
                Entity copy = noSortList[i].Clone(m);
                newDef.Add(ref copy);
            }
            return true;
        }

        /// <summary>
        /// Hands out the live SymDefs object rather than a copy; it always returns true.
        /// </summary>
        public Boolean GetSymDefs(out SymDefs defs)
        {
            defs = m_SymDefs;
            return true;
        }

        /// <summary>
        /// Uses only the main list, not GetEntList, and counts every entity that list's GetBounds
        /// includes, whereas ComputeBounds filters by layer visibility.
        /// </summary>
        public BRect2D GetBounds()
        {
            DBase pDB = this;
            BRect2D result;
            if (m_UsePrintPreviewLockedExtents)
            {
                result = new BRect2D(m_PrintPreviewLockedExtents);
            }
            else
            {
                result = m_EntList.GetBounds(ref pDB);
            }
            return result;
        }

        public int GetCount()
        {
            return GetEntList().GetCount();
        }

        /// <summary>
        /// Looks up a definition's entity list by name; el is whatever Find returns when the name
        /// is absent.
        /// </summary>
        public Boolean GetSymEntList(out EntList el, string SymName)
        {
            if (m_SymDefs.Find(out el, SymName))
            {
                return true;
            }
            return false;
        }

        public void SetPurge(Boolean bPurge)
        {
            m_PurgeObjects = bPurge;
        }

        public Boolean GetPurge()
        {
            return m_PurgeObjects;
        }

        /// <summary>
        /// Indices outside the list are ignored rather than raising an error.
        /// </summary>
        public void RemoveObject(int i)
        {
            if (i >= 0 && i < m_EntList.Count)
            {
                m_EntList.RemoveAt(i);
            }
        }

        // This method removes all entities from the given index on...
        // NOTE: Not to be confused with FROM(old term meaning 'reverse')
        // TO(old term meaning 'up to')
        public void TruncFrom(int index)
        {
            // Removes from the end toward index, so positions still to be removed are never
            // shifted. Index 0 clears the list; an index at or past Count removes nothing.
            for (int i = m_EntList.Count - 1; i >= index; i--)
            {
                m_EntList.RemoveAt(i);
            }
        }

        /// <summary>
        /// Starts a new undo step of kind OP; MarkOriginalUndo and AddNewUndo calls that follow
        /// belong to this step.
        /// </summary>
        public void InitUndo(int OP)
        {
            DBase pDB = this;
            m_UndoMgr.InitUndo(OP, ref pDB);
        }

        /// <summary>
        /// Undo and Redo act on the main list, passed by ref, even when a definition section is
        /// current.
        /// </summary>
        public void Undo()
        {
            DBase pDB = this;
            m_UndoMgr.Undo(ref m_EntList, ref pDB);
        }

        public void Redo()
        {
            DBase pDB = this;
            m_UndoMgr.Redo(ref m_EntList, ref pDB);
        }

        public void AddNewUndo(ref Entity e)
        {
            DBase pDB = this;
            m_UndoMgr.AddNewUndo(ref e, ref pDB);
        }

        public void AddNewUndo(ref EntList EL)
        {
            DBase pDB = this;
            m_UndoMgr.AddNewUndo(ref EL, ref pDB);
        }

        /// <summary>
        /// Adds each entity through Add, so it follows the current section routing and layer
        /// registration; no undo is recorded.
        /// </summary>
        public void AddObjects(ref EntList EL)
        {
            int count = EL.Count;
            for (int i = 0; i < count; i++)
            {
                Entity en = EL[i];
                this.Add(ref en);
            }
        }

        /// <summary>
        /// A null entity is skipped here, while the single-argument overload passes it on unchecked
        /// and always resets selection.
        /// </summary>
        public void MarkOriginalUndo(ref Entity e, bool bResetSelect)
        {
            if (e != null)
            {
                m_UndoMgr.MarkOriginalUndo(ref e, bResetSelect);
            }
        }

        public void MarkOriginalUndo(ref Entity e)
        {
            m_UndoMgr.MarkOriginalUndo(ref e, true);
        }

        public void MarkOriginalUndo(ref EntList el)
        {
            m_UndoMgr.MarkOriginalUndo(ref el, true);
        }

        /// <summary>
        /// Convenience overloads below differ only in the kind filter and whether the index is
        /// reported; an empty KindSet means any kind.
        /// </summary>
        public Boolean FindObject(KindSet kinds, Point2D p, out Entity eFound)
        {
            int i = 0;
            return this.FindObject(kinds, p, out eFound, out i);
        }

        // Find the closest entity to a world point within tolerance that is a valid, non erased entity.
        public Boolean FindObject(Point2D p, out Entity eFound)
        {
            int i = 0;
            KindSet k = new KindSet();
            return this.FindObject(k, p, out eFound, out i);
        }

        public Boolean FindObject(Point2D p, out Entity eFound, out int FoundIndex)
        {
            KindSet ks = new KindSet();
            return this.FindObject(ks, p, out eFound, out FoundIndex);
        }

        public Boolean FindObject(KindSet kinds, Point2D p, out Entity eFound, out int FoundIndex)
        {
            // The search reads entities by index, but the list's cursor is saved and put back so a
            // walk in progress in the caller is not disturbed.
            int save = m_EntList.m_CurrentIndex;
            FoundIndex = 0;
            DBase pDB = this;
            BRect2D world = m_Pipeline.GetWorldWindow();
            double mindist = double.MaxValue;
            eFound = null;
            // The list is scanned from the end, so among entities at the same distance the one
            // later in the list wins because the comparison below is strict.
            for (int i = m_EntList.GetCount() - 1; i >= 0; i--)
            {
                Entity e = m_EntList.Get(i);
                if (e.IsValid() && LayerOK(e.GetLayer()))
                {
                    int k = e.GetKind();
                    if (kinds.Count == 0 || kinds.Contains(k))
                    {
                        // Entities whose bounds lie outside the current world window are skipped
                        // before any distance work.
                        if (e.GetBounds(ref pDB).Intersect(ref world))
                        {
                            double d = e.DistanceToPoint(ref pDB, p);
                            if (d < mindist)
                            {
                                mindist = d;
                                eFound = e;
                                FoundIndex = i;
                            }
                        }
                    }
                }
            }
            Boolean retval = false;
            // The best world distance is converted to screen pixels and must be below the pixel
            // tolerance. eFound and FoundIndex keep the nearest entity even when this check fails
            // and false is returned.
            if (mindist < double.MaxValue)
            {
                int pixels = m_Pipeline.WorldToScreen(mindist);
                if (pixels < m_PixelSearchTolerance)
                {
                    retval = true;
                }
            }
            m_EntList.m_CurrentIndex = save;
            return retval;
        }

        /// <summary>
        /// Finds the nearest entity, checks it against the selection manager's test and then
        /// applies Select: 0 clears selection, 1 sets it, 2 and 3 both flip it. Any other value
        /// changes nothing, but the selection event still fires and true is returned.
        /// </summary>
        public Boolean FindAndSelectObject(Point2D p, out Entity e, int Select)
        {
            DBase pDB = this;
            if (FindObject(p, out e) && pDB.m_SelMgr.PassSelectTest(ref pDB, ref e))
            {
                if (Select == 0) // off
                {
                    e.SetSelected(false);
                }
                if (Select == 1) // on
                {
                    e.SetSelected(true);
                }
                if (Select == 2) // toggle
                {
                    e.SetSelected(!e.GetSelected());
                }
                if (Select == 3) // toggle
                {
                    e.SetSelected(!e.GetSelected());
                }
                m_ToolMgr.FireOnSelectObject(ref pDB);
                return true;
            }
            // e is nulled whenever nothing is returned, including when an entity was found but
            // failed the selection test.
            e = null;
            return false;
        }

        /// <summary>
        /// Tracks the nearest and second-nearest entities to p, walking the current list from the
        /// end. Both must be within the pixel tolerance for true; e1 and e2 are left set even when
        /// false is returned.
        /// </summary>
        public Boolean FindTwoObjects(Point2D p, out Entity e1, out Entity e2)
        {
            int save = m_EntList.m_CurrentIndex;
            DBase pDB = this;
            BRect2D world = m_Pipeline.GetWorldWindow();
            double mindist = double.MaxValue;
            double mindist2 = double.MaxValue;
            e1 = null;
            e2 = null;
            Entity e = null;
            if (LastValid(out e))
            {
                do
                {
                    if (LayerOK(e.GetLayer()) &&
                        e.GetBounds(ref pDB).Intersect(ref world))
                    {
                        double d = e.DistanceToPoint(ref pDB, p);
                        if (d < mindist)
                        {
                            // A new nearest entity pushes the previous nearest down to second
                            // place, so the two slots always hold the two best distances seen.
                            mindist2 = mindist;
                            e2 = e1;
                            mindist = d;
                            e1 = e;
                        }
                        else if (d < mindist2)
                        {
                            mindist2 = d;
                            e2 = e;
                        }
                    }
                }
                while (PrevValid(out e));
            }
            Boolean retval = false;
            if ((mindist < double.MaxValue) && (mindist2 < double.MaxValue))
            {
                int pixels = m_Pipeline.WorldToScreen(mindist);
                int pixels2 = m_Pipeline.WorldToScreen(mindist2);
                if (pixels < m_PixelSearchTolerance && pixels2 < m_PixelSearchTolerance)
                {
                    retval = true;
                }
            }
            m_EntList.m_CurrentIndex = save;
            return retval;
        }

        /// <summary>
        /// Searches the near-point snap positions of every non-erased entity on a visible layer in
        /// the current list for the one closest to p. FoundPoint stays p when nothing is found.
        /// </summary>
        public Boolean FindClosestPoint(Point2D p, out Entity e, out Point2D FoundPoint, int PixelTol)
        {
            DBase pDB = this;
            int save = m_EntList.m_CurrentIndex;
            FoundPoint = p;
            double mindist = double.MaxValue;
            e = null;
            Entity tmpE;
            if (LastValid(out tmpE))
            {
                do
                {
                    if (LayerOK(tmpE.GetLayer()))
                    {
                        Point2DArray snapPoints;
                        int numCount = tmpE.GetNearPointSnapPoints(ref pDB, out snapPoints);
                        for (int i = 0; i < numCount; i++)
                        {
                            Point2D p2 = snapPoints[i];
                            double d = Math2D.Dist(p, p2);
                            if (d < mindist)
                            {
                                mindist = d;
                                e = tmpE;
                                FoundPoint = new Point2D(p2);
                            }
                        }
                    }
                }
                while (PrevValid(out tmpE));
            }
            // A tolerance of 0 means keep the current one. A nonzero value is stored in
            // m_PixelSearchTolerance and so also applies to later FindObject and FindTwoObjects
            // calls.
            if (PixelTol == 0)
            {
                PixelTol = m_PixelSearchTolerance;
            }
            m_PixelSearchTolerance = PixelTol;
            Boolean retval = false;
            // If nothing was found, mindist is still MaxValue and no pixel conversion is done, so
            // the search fails and FoundPoint is left at p.
            if (mindist < double.MaxValue)
            {
                int pixels = m_Pipeline.WorldToScreen(mindist);
                if (pixels < m_PixelSearchTolerance)
                {
                    retval = true;
                }
            }
            m_EntList.m_CurrentIndex = save;
            return retval;
        }

        /// <summary>
        /// Fits the view to the bounds of the visible entities in the current list by passing the
        /// pipeline's iwll and iwur corners with the new world corners to SetWorld2D. With zero or
        /// one entity the view is left unchanged.
        /// </summary>
        public void ZoomAll()
        {
            if (GetCount() > 1)
            {
                BRect2D bounds = ComputeBounds();
                Point2D newwll = new Point2D(bounds.Min());
                Point2D newwur = new Point2D(bounds.Max());
                Point2D a = new Point2D(m_Pipeline.iwll);
                Point2D b = new Point2D(m_Pipeline.iwur);
                m_Pipeline.SetWorld2D(a, b, newwll, newwur);
            }
        }

        /// <summary>
        /// Empties the main list and all symbol definitions; undo history and the purge flag are
        /// left as they are.
        /// </summary>
        public void ClearAll()
        {
            m_EntList.Clear();
            m_SymDefs.Clear();
        }

        /// <summary>
        /// Appends the non-erased entities of the main list to A in list order; A is not cleared
        /// first.
        /// </summary>
        public void GetNonErasedEntities(ref EntList A)
        {
            int n = m_EntList.GetCount();
            for (int i = 0; i < n; i++)
            {
                Entity e = m_EntList.Get(i);
                if (!e.IsErased())
                {
                    A.Add(ref e);
                }
            }
        }

        public void GetSelectedEntities(ref EntList A)
        {
            int n = m_EntList.GetCount();
            for (int i = 0; i < n; i++)
            {
                Entity e = m_EntList.Get(i);
                if (!e.IsErased() && e.IsSelected())
                {
                    A.Add(ref e);
                }
            }
        }

        // EntityList passed, can be the entire entity list or only selected entities etc.
        // Move, rotate, or copy selected.
        public bool TransformSelectedMakeUndoable(    
            ref EntList elSelected, 
            ref Matrix M,  
            Boolean MakeCopy, 
            Boolean DeSelect)
        {
            DBase thisDataBase = this;
            int saveIndex = m_EntList.m_CurrentIndex;
            
            int count = elSelected.Count;
            if (count > 0)
            {
                if (MakeCopy)
                {
                    // Copies form an add step, so undoing it removes only the copies.
                    m_UndoMgr.InitUndo(OP_ADD, ref thisDataBase);
                    for (int i = 0; i < count; i++)
                    {
                        Entity tmpE = null;
                        elSelected.Get(out tmpE, i);
                        Entity wanted = tmpE.Clone(M);
                        // The original is deselected so that only the new copies can carry the
                        // selection.
                        tmpE.SetSelected(false); //just in case 
                        wanted.SetSelected(false);
                        thisDataBase.AddNewUndo(ref wanted);
                        if (!DeSelect)
                        {
                            wanted.SetSelected(true);
                        }
                    }
                }
                else
                {
                    // Originals are marked before any clone is added, which is the order the undo
                    // step needs to restore them.
                    m_UndoMgr.InitUndo(OP_MODIFY, ref thisDataBase);
                    m_UndoMgr.MarkOriginalUndo(ref elSelected, true);
                    for (int i = 0; i < count; i++)
                    {
                        Entity tmpE = null;
                        elSelected.Get(out tmpE, i);
                        Entity wanted = tmpE.Clone(M);
                        wanted.SetSelected(false);
                        {
                            thisDataBase.AddNewUndo(ref wanted);
                            if (!DeSelect)
                            {
                                wanted.SetSelected(true); 
                            }
                        }
                    }
                }
            }
            // The main list's cursor is restored whether or not anything was transformed.
            m_EntList.m_CurrentIndex = saveIndex;
            if (count > 0)
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Pans the view by value percent of the world window's width or height. Example: width 200
        /// and value 10 move the center 20 units in +x.
        /// </summary>
        public void Scroll(int value, Boolean Horz)
        {
            Point2D center = m_Pipeline.GetWorldWindow().Center();
            BRect2D m_worldRect = m_Pipeline.GetWorldWindow();
            double shiftValue = value;
            if (Horz)
            {
                double deltaX = m_worldRect.Width() * (shiftValue / (100));
                center.x += deltaX;
            }
            else
            {
                // The vertical shift is negated, so a positive value moves the center toward
                // smaller y.
                double deltaY = m_worldRect.Height() * (-shiftValue / (100));
                center.y += deltaY;
            }
            m_Pipeline.Pan(center);
        }

        /// <summary>
        /// The tile methods below pass straight through to the tile manager.
        /// </summary>
        public bool OnTileClick(Point2D p, bool Select)
        {
            return m_TileMgr.OnTileClick(p, Select);
        }

        public bool HightlightThisTile(int row, int col)
        {
            return m_TileMgr.HightlightThisTile(row, col);
        }

        public int FindTileIndexByRowCol(int row, int col)
        {
            return m_TileMgr.FindTileIndexByRowCol(row, col);
        }

        public void UpdateTile(int row, int col, BRect2D PageRect, bool TileSelected)
        {
            m_TileMgr.UpdateTile(row, col, PageRect, TileSelected);
        }

        public void ResetTiles()
        {
            m_TileMgr.Reset();
        }

        /// <summary>
        /// Rebuilds the main list with only non-erased entities, keeping their order. It goes
        /// through a temporary list so that the main list is never read while it is being cleared;
        /// an empty list is left untouched.
        /// </summary>
        public void PurgeErased()
        {
            EntList prunedList = new EntList();

            int count = m_EntList.GetCount();
            if( count > 0)
            {
                for (int i = 0; i < count; i++)
                {
                    Entity currentEntity = m_EntList[i];
                    if (!currentEntity.IsErased())
                    {
                        prunedList.Add(currentEntity);
                    }
                }
                m_EntList.Clear();

                {
                    int count1 = prunedList.GetCount();
                    for (int i = 0; i < count1; i++)
                    {
                        Entity NewEntity = prunedList[i];
                        m_EntList.Add(NewEntity);
                    }
                }
            }
        }

    }
}
