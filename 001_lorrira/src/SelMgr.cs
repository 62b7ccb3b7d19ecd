/*
 * Changes which entities of a DBase are selected: by window, crossing box, pick point, handle,
 * symbol name, shared point or chains of touching endpoints. Most paths go through
 * SetSelectFilterCheck, which skips entities on locked or unshown layers and those failing the
 * optional property filter, and then clears, sets or toggles the flag. Methods that walk the
 * database with FirstValid and NextValid save and restore the entity list's current index around
 * the loop, and most end by calling FireOnSelectObject. Query methods count, list or bound the
 * selected valid entities.
 */
using System;
using System.Collections.Generic;

namespace lorrira
{
    public class SelMgr
    {
        public bool m_Add;
        public bool m_PickCursor;
        public bool m_SelectMode = true;
        public int m_SelectionCount = -1;
        // we need a selection filter
        public bool m_FilterOn;
        /// <summary>
        /// In every filter field, -1 means that property is not tested.
        /// </summary>
        public int m_FilterKind = -1;
        public int m_FilterLayer = -1;
        public int m_FilterColor = -1;
        public int m_FilterRColor = -1;
        public int m_FilterGColor = -1;
        public int m_FilterBColor = -1;
        public int m_FilterLType = -1;
        public int m_FilterWidth = -1;

        /// <summary>
        /// Returns the previous mode so a caller can put it back afterwards; SetAddToMode works the
        /// same way.
        /// </summary>
        public bool SetSelectionMode(bool bSelect)
        {
            bool bOldSelect = m_SelectMode;
            m_SelectMode = bSelect;
            return bOldSelect;
        }

        public bool SetAddToMode(bool bAdd)
        {
            bool bOldAdd = m_Add;
            m_Add = bAdd;
            return bOldAdd;
        }

        /// <summary>
        /// Sets an index-color filter and switches it on. The RGB fields are reset so that
        /// FilterCheckOK uses the index color.
        /// </summary>
        public bool SetSelectionFilter(int Kind, int Layer, int iColor, int LineType, int LineWidth, int rgbColor)
        {
            m_FilterKind = Kind;
            m_FilterLayer = Layer;
            m_FilterColor = iColor;
            m_FilterLType = LineType;
            m_FilterWidth = LineWidth;

            // clear rgb colors
            m_FilterRColor = -1;
            m_FilterGColor = -1;
            m_FilterBColor = -1;

            m_FilterOn = true;

            return true;
        }
        /// <summary>
        /// The index color is set to -1 because FilterCheckOK only reaches the RGB test when no
        /// index color is set.
        /// </summary>
        public bool SetSelectionFilterByRGB(int Kind, int Layer, int R, int G, int B, int LineType, int LineWidth)
        {
            m_FilterKind = Kind;
            m_FilterLayer = Layer;

            // clear index color
            m_FilterColor = -1;

            m_FilterLType = LineType;
            m_FilterWidth = LineWidth;

            // set rgb colors
            m_FilterRColor = R;
            m_FilterGColor = G;
            m_FilterBColor = B;

            m_FilterOn = true;

            return true;
        }

        public void ClearSelectionFilter()
        {
            m_FilterOn = false;
            // The kind resets to -1, so FilterCheckOK skips the kind test when the filter is
            // reactivated; it does nothing at all while m_FilterOn is false.
            m_FilterKind = -1;
            m_FilterLayer = -1;
            m_FilterColor = -1;

            m_FilterRColor = -1;
            m_FilterGColor = -1;
            m_FilterBColor = -1;

            m_FilterLType = -1;
            m_FilterWidth = -1;
        }

        /// <summary>
        /// Switches the filter on or off without touching its criteria, so a later true reuses the
        /// criteria already set.
        /// </summary>
        public void SetSelectionFilterActive(bool bActive)
        {
            m_FilterOn = bActive;
        }

        /// <summary>
        /// The name match ignores case. Count rises for every matching insert, including one that
        /// was already selected or that SetSelectAndDraw leaves alone because of layer or filter
        /// rules.
        /// </summary>
        public int SelectSymbolsByName(ref DBase DB, string Name)
        {
            int Count = 0;

            Entity e = null;
            if (DB.FirstValid(out e))
            {
                do
                {
                    if (e.GetKind() == (int)Typ.INSERT2D)
                    {
                        Insert2D I = new Insert2D();
                        I = (Insert2D)e;

                        string S = I.GetName().ToLower();
                        string CM = Name.ToLower();

                        if (S == CM)
                        {
                            Count++;
                            SetSelectAndDraw(ref DB, ref e, true);
                        }

                    }
                }
                while (DB.NextValid(out e));
            }

            DB.m_ToolMgr.FireOnSelectObject(ref DB);

            return Count;
        }

        public void ReverseSelection(ref DBase DB)
        {
            EntList el = new EntList();
            // save this list
            DB.GetSelectedEntities(ref el);

            // get size
            int C = el.Count;
        }

        /// <summary>
        /// Select is 0 to replace the selection, 1 to add the entities hit and 2 to toggle them.
        /// Crossing chooses IntersectRect over InsideRect.
        /// </summary>
        public void SelectWindow(ref DBase DB, BRect2D br, bool Crossing, int Select)
        {
            // FirstValid and NextValid move the list's current index, so the index is saved here
            // and restored after the loop.
            int Save = DB.m_EntList.m_CurrentIndex;
            bool Clear = (Select == 0);

            Entity e = null;
            if (DB.FirstValid(out e))
            {
                do
                {
                    if (Clear)
                    {
                        SetSelectAndDraw(ref DB, ref e, false);
                        // Clearing happens on every entity; changing Select to 1 makes the
                        // window test below select the entities inside.
                        Select = 1; // in case select == 2 (invert)
                    }

                    // check if v's are inside
                    if (!Crossing)
                    {
                        if (e.InsideRect(ref DB, ref br))
                        {
                            SetSelectFilterCheck(ref DB, ref e, Select);
                        }
                    }
                    else
                    {
                        if (e.IntersectRect(ref DB, ref br))
                        {
                            SetSelectFilterCheck(ref DB, ref e, Select);
                        }
                    }

                }
                while (DB.NextValid(out e));
            }

            DB.m_EntList.m_CurrentIndex = Save;

            DB.m_ToolMgr.FireOnSelectObject(ref DB);
        }

        /// <summary>
        /// Besides deselecting everything, this sets m_SelectMode to false, so a later SelectLast
        /// deselects rather than selects until SetSelectionMode(true) is called.
        /// </summary>
        public void ClearSelection(ref DBase DB)
        {
            SelectAll(ref DB, false);
            m_SelectMode = false;
            m_SelectionCount = -1;
        }
        /// <summary>
        /// Entities on locked or unshown layers, or that fail the filter, keep their state. The
        /// event fires only when selecting.
        /// </summary>
        public void SelectAll(ref DBase DB, bool SelectState)
        {
            int Save = DB.m_EntList.m_CurrentIndex;

            Entity e = null;
            if (DB.FirstValid(out e))
            {
                do
                {
                    SetSelectFilterCheck(ref DB, ref e, SelectState);
                }
                while (DB.NextValid(out e));
            }

            DB.m_EntList.m_CurrentIndex = Save;

            if(SelectState == true)
                DB.m_ToolMgr.FireOnSelectObject(ref DB);
        }

        // 1/15/2015
        public void SelectAllSharingThisPoint(ref DBase DB, Point2D thePoint)
        {
            int Save = DB.m_EntList.m_CurrentIndex;

            Entity e = null;
            if (DB.FirstValid(out e))
            {
                do
                {
                    // foreach point in this entity...
                    for (int i = 0; i < e.GetPointCount(); i++)
                    {
                        // if this entities point is the point were looking for
                        if (thePoint.Equal(e.GetPoint(i)))
                        {
                            // select the whole entity, for simulating connected objects
                            SetSelectFilterCheck(ref DB, ref e, true);
                        }
                    }
                }
                while (DB.NextValid(out e));
            }

            DB.m_EntList.m_CurrentIndex = Save;

            DB.m_ToolMgr.FireOnSelectObject(ref DB);
        }


        //  pick object, select all other objects that once both end-points
        // are touching "point"
        public bool SelectAdjoiningObjects(Point2D p, ref DBase DB, ref Entity startEntity)
        {
            EntList clonedObjs = null;
            DB.m_EntList.GetValidCopy(out clonedObjs);

            FindAdjoiningObjects(ref clonedObjs, startEntity);

            DB.m_ToolMgr.FireOnSelectObject(ref DB);

            return true;
        }

        /// <summary>
        /// Depth-first walk. Any unselected entity whose first or last point equals either end of
        /// the current entity is marked selected and then used as the new start. Marking before
        /// recursing stops loops, because selected entities are skipped. For example, lines
        /// (0,0)-(1,0), (1,0)-(2,0) and (2,0)-(3,0), starting from the first, select the second
        /// through (1,0) and then the third through (2,0). Flags are set directly, without layer or
        /// filter checks, and the result is always true.
        /// </summary>
        public bool FindAdjoiningObjects(ref EntList Objs, Entity startEntity)
        {
            Point2D firstPoint = new Point2D(startEntity.GetFirstPoint());
            Point2D lastPoint = new Point2D(startEntity.GetLastPoint());

            for (int i = 0; i < Objs.Count; i++)
            {
                Entity clonedE = null;
                if (Objs.Get(out clonedE, i) == false) continue;
                if (clonedE.IsSelected()) continue;

                Point2D clonedEfirst = new Point2D(clonedE.GetFirstPoint());
                Point2D clonedElast = new Point2D(clonedE.GetLastPoint());

                if (firstPoint.Equal(clonedEfirst) || firstPoint.Equal(clonedElast) ||
                    lastPoint.Equal(clonedEfirst) || lastPoint.Equal(clonedElast))
                {
                    clonedE.SetSelected(true);
                    FindAdjoiningObjects(ref Objs, clonedE);
                }
            }


            return true;
        }

        /// <summary>
        /// Every criterion that is set must hold. The index color wins over RGB: RGB is compared
        /// only when m_FilterColor is -1 and m_FilterRColor is not. For example, a kind of POLY2D
        /// with layer 3 rejects a polyline on layer 2 and any entity that is not a polyline.
        /// </summary>
        public bool FilterCheckOK(ref Entity e)
        {
            // check the filter parameters Kind, Layer, Color
            if (!m_FilterOn)
                return true;

            bool OK = true;

            // check kind
            if (m_FilterKind != -1)
            {
                int Kind = e.GetKind();

                if (m_FilterKind != (int)Kind)
                    OK = false;
            }

            // check color
            if (m_FilterColor != -1)
            {
                // only one color is set (touch color) set it
                if (m_FilterColor != e.GetColor())
                    OK = false;
            }
            else if (m_FilterRColor != -1)
            {
                // clear and don't pass if not this RGB

                int R, G, B;
                e.GetRGB(out R, out G, out B);

                if (m_FilterRColor != R || m_FilterGColor != G || m_FilterBColor != B)
                    OK = false;
            }

            // check layer
            if (m_FilterLayer != -1)
                if (m_FilterLayer != e.GetLayer())
                    OK = false;

            // check line type
            if (m_FilterLType != -1)
                if (m_FilterLType != e.GetLType())
                    OK = false;

            // check line width
            if (m_FilterWidth != -1)
            {
                if (m_FilterWidth != e.GetWidth())
                    OK = false;
            }

            return OK;
        }

        /// <summary>
        /// Maps true to 1 (select) and false to 0 (deselect).
        /// </summary>
        protected void SetSelectFilterCheck(ref DBase DB, ref Entity e, bool Selected)
        {
            int Select = 0;
            if (Selected)
                Select = 1;

            SetSelectFilterCheck(ref DB, ref e, Select);
        }
        /// <summary>
        /// Select 0 clears, 1 sets and 2 toggles; any other value changes nothing. The layer rules
        /// are checked before the filter.
        /// </summary>
        protected void SetSelectFilterCheck(ref DBase DB, ref Entity e, int Select)
        {
            // dont even attempt if the layer is not visible or is locked

            if (!PassSelectTest(ref DB, ref e))
                return;

            if (FilterCheckOK(ref e))
            {
                if (Select == 0)
                    e.SetSelected(false);
                if (Select == 1)
                    e.SetSelected(true);
                if (Select == 2)
                    e.SetSelected(!e.GetSelected());
            }
        }

        /// <summary>
        /// Null fails; otherwise the layer must be unlocked and must pass LayerOK.
        /// </summary>
        public bool PassSelectTest(ref DBase DB, ref Entity e)
        {
            if (e == null)
                return false;

            int Layer = e.GetLayer();
            bool OK = !DB.IsLayerLocked(Layer);
            if (OK)
                OK = DB.LayerOK(Layer);

            return OK;
        }

        /// <summary>
        /// Each entity that passes the layer and filter checks is flipped; the others keep their
        /// state.
        /// </summary>
        public void SelectInvert(ref DBase DB)
        {
            int Save = DB.m_EntList.m_CurrentIndex;

            Entity e = null;
            if (DB.FirstValid(out e))
            {
                do
                {
                    // set how object should be, opposite of how it is
                    bool state = e.IsSelected();
                    SetSelectFilterCheck(ref DB, ref e, !state);
                }
                while (DB.NextValid(out e));
            }

            DB.m_EntList.m_CurrentIndex = Save;

            DB.m_ToolMgr.FireOnSelectObject(ref DB);
        }

        /// <summary>
        /// Unlike the other SelectWindow, this one only adds entities lying fully inside the box
        /// and never clears first.
        /// </summary>
        public void SelectWindow(ref DBase DB, double LLx, double LLy, double URx, double URy)
        {
            int Save = DB.m_EntList.m_CurrentIndex;

            Entity e;
            e = null;

            BRect2D br = new BRect2D(LLx, LLy, URx, URy);
            if (DB.FirstValid(out e))
            {
                do
                {
                    if (e.InsideRect(ref DB, ref br))
                        SetSelectFilterCheck(ref DB, ref e, true);
                }
                while (DB.NextValid(out e));
            }

            DB.m_EntList.m_CurrentIndex = Save;

            DB.m_ToolMgr.FireOnSelectObject(ref DB);
        }
        public void SelectCrossing(ref DBase DB, double LLx, double LLy, double URx, double URy)
        {
            int Save = DB.m_EntList.m_CurrentIndex;

            Entity e;
            e = null;

            BRect2D br = new BRect2D(LLx, LLy, URx, URy);
            if (DB.FirstValid(out e))
            {
                do
                {
                    if (e.IntersectRect(ref DB, ref br))
                        SetSelectFilterCheck(ref DB, ref e, true);
                }
                while (DB.NextValid(out e));
            }

            DB.m_EntList.m_CurrentIndex = Save;

            DB.m_ToolMgr.FireOnSelectObject(ref DB);
        }

        public void SelectObject(ref DBase DB, double X, double Y)
        {
            // it's the first one we find
            Entity e = null;
            Point2D P = new Point2D(X, Y);
            if (DB.FindObject(P, out e))
                SetSelectFilterCheck(ref DB, ref e, true);

            DB.m_ToolMgr.FireOnSelectObject(ref DB);
        }

        /// <summary>
        /// The hit entity is flipped directly, without layer or filter checks. A miss clears the
        /// whole selection and also turns select mode off.
        /// </summary>
        public void SpecialSelectObject(ref DBase DB, double X, double Y)
        {
            Entity e = null;
            Point2D P = new Point2D(X, Y);
            if (DB.FindObject(P, out e))
            {
                e.SetSelected(!e.GetSelected());
            }
            else
            {
                ClearSelection(ref DB);
            }

            DB.m_ToolMgr.FireOnSelectObject(ref DB);
        }

        /// <summary>
        /// This does not call FireOnSelectObject, unlike the pick and window methods; SetSelected
        /// behaves the same way.
        /// </summary>
        public void Select(ref DBase DB, int Handle)
        {
            Entity E = null;
            if (DB.GetEntityByHandle(out E, Handle))
                SetSelectFilterCheck(ref DB, ref E, true);
        }

        public void SetSelected(ref DBase DB, int Handle, bool Selected)
        {
            Entity E = null;
            if (DB.GetEntityByHandle(out E, Handle))
                SetSelectFilterCheck(ref DB, ref E, Selected);
        }

        /// <summary>
        /// Applies m_SelectMode, so it can deselect as well as select the last valid entity.
        /// </summary>
        public void SelectLast(ref DBase DB)
        {
            int Save = DB.m_EntList.m_CurrentIndex;
            Entity e = null;
            if (DB.LastValid(out e))
                SetSelectAndDraw(ref DB, ref e, m_SelectMode);

            // restore current so
            DB.m_EntList.m_CurrentIndex = Save;
        }

        /// <summary>
        /// Only entities whose flag differs from SelectState go on to the layer and filter checks.
        /// </summary>
        public void SetSelectAndDraw(ref DBase DB, ref Entity e, bool SelectState)
        {
            // complicate apart from pick/window select
            if (e.IsSelected() != SelectState)
                SetSelectFilterCheck(ref DB, ref e, SelectState);
        }

        public bool IsAnythingSelected(ref DBase DB)
        {
            return HasSelectedObject(ref DB);
        }

        public bool HasSelectedObject(ref DBase DB)
        {
            foreach (Entity e in DB.m_EntList)
            {
                if (e.IsValid() && e.IsSelected())
                    return true;
            }

            return false;
        }

        public int GetCount(ref DBase DB)
        {
            int Count = 0;

            foreach (Entity e in DB.m_EntList)
            {
                if (e.IsValid() && e.IsSelected())
                    Count++;
            }

            return Count;
        }

        /// <summary>
        /// As a side effect, each selected entity's handle is set to its index in m_EntList.
        /// Returns true only when at least one entity was listed.
        /// </summary>
        public bool GetSelectedList(ref DBase DB, out EntList List)
        {
            List = new EntList();

            // for legacy handle access...

            // build a list of all selected objects
            for (int i = 0; i < DB.m_EntList.Count; i++)
            {
                Entity e = DB.m_EntList[i];

                if (e.IsValid() && e.IsSelected())
                {
                    // set this "Handle" for people who tool along that way
                    e.SetHandle(i);
                    List.Add(ref e);
                }
            }

            return List.GetCount() > 0;
        }

        /// <summary>
        /// Takes the union of the selected valid entities' bounds and grows it with Expand(1.0)
        /// unless it is empty, in which case the empty box is returned.
        /// </summary>
        public BRect2D GetExtents(ref DBase DB)
        {
            BRect2D br = new BRect2D();

            foreach (Entity e in DB.m_EntList)
            {
                if (e.IsValid() && e.IsSelected())
                    br += e.GetBounds(ref DB);
            }

            if(!br.IsEmpty())
                br.Expand(1.0);

            return br;
        }
    }
}
