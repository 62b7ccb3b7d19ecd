/*
 * An interactive two-step tool that turns the current selection into a named symbol definition
 * whose members are sorted from a start point, and can replace the selection with an insert of
 * that symbol. Init checks that something is selected and asks a dialog for the name, the replace
 * option and the direction. Two clicks then arrive through OnLButtonDown: first the reference
 * point, then the sort start point, which calls DB.AddSymDefSorted. SetData plays the same two
 * clicks with given values and a layer list, then ends the tool.
 */
using CADEngine.NET;
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace lorrira
{
    [Serializable]
    public class ToolSymbolCreateSorted : Tool
    {
        public EntList m_selected;
        public Point2D m_refPoint;
        public bool m_replace;
        public string m_name = "";
        public Point2D m_startSortPoint;
        public bool m_clockwise = true;
        public bool m_sortOK;
        /// <summary>
        /// Filled only by SetData, and the set drops duplicate layers. When the tool runs through
        /// Init, the set stays empty and is passed to AddSymDefSorted as it is.
        /// </summary>
        private HashSet<int> m_layers = new HashSet<int>();

        public override void Init(ref DBase DB)
        {

            // Two states, one per point click.
            m_State = 0;
            m_StateCount = 2;

            if (!DB.IsAnythingSelected())
            {
                IAmDone("No Objects are Selected");
                return;
            }


            // Cancel ends the tool with no changes. OK copies the name, replace option and
            // direction, but not a reference point.
            using (SymbolCreateSortedDlg dlg1 = new SymbolCreateSortedDlg())
            {
                System.Windows.Forms.DialogResult result = dlg1.ShowDialog();

                if (result == System.Windows.Forms.DialogResult.OK)
                {
                    m_name = dlg1.GetName();
                    m_replace = dlg1.GetReplace();
                    m_clockwise = dlg1.GetClockwise();
                }
                else
                {
                    IAmDone();
                    return;
                }
            }

        }

        public override int GetID()
        {
            return 2235;
        }

        /// <summary>
        /// An empty layer array means layer 1. Layers are added to any already held, so repeated
        /// calls on one instance accumulate. A null layers array throws when Length is read. A null
        /// refPoint defers to the lower left of the drawing bounds.
        /// </summary>
        public void SetData(ref DBase DB,  string name, Point2D refPoint, bool replace, Point2D startSortPoint, bool clockwise, int[] layers)
        {

            if (!DB.IsAnythingSelected())
            {
                IAmDone("No Objects are Selected");
                return;
            }

            if (layers.Length == 0)
            {
                m_layers.Add(1);
            }
            else
            {
                for(int i = 0; i < layers.Length; i++)
                {
                    m_layers.Add(layers[i]);
                }
            }
                              
            m_name = name;
            m_replace = replace;
            m_clockwise = clockwise;

            // The two calls must come in this order, because OnLButtonDown treats the first as the
            // reference point and the second as the sort start. The first call also shows the
            // prompt box.
            OnLButtonDown(refPoint, ref DB);
            OnLButtonDown(startSortPoint, ref DB);

            IAmDone();

        }


        public override bool IsPointState()
        {
            return true;
        }

        public override void OnLButtonDown(Point2D p, ref DBase DB)
        {

            int state = IncState();

            switch (state)
            {
                case 0: 
                    // A null point is kept as null so the second step can substitute the bounds
                    // corner.
                    m_refPoint = (p == null) ? null : new Point2D(p); 
                    MessageBox.Show("Enter sort start point.");
                    break;
                case 1:
                    m_startSortPoint = new Point2D(p);
                    DB.m_SelMgr.GetSelectedList(ref DB, out m_selected);

                    bool sortOverwrite;

                    // if the refPoint is not defined make it the lower left of the bounding box.
                    if (m_refPoint == null)
                    {
                        BRect2D box = DB.ComputeBounds();
                        m_refPoint = new Point2D(box.LL());
                    }

                    // The overwrite flag is always true here. m_sortOK receives AddSymDefSorted's
                    // result, but this method does not read it.
                    sortOverwrite = true;

                    DB.AddSymDefSorted(m_name, m_refPoint, m_startSortPoint, m_clockwise, ref m_selected, sortOverwrite, ref m_layers, out m_sortOK);

                    // The new insert is placed at the reference point, not at the sort start
                    // point.
                    if (m_replace)
                    {
                        // The insert goes on the current layer. It is added before the selected
                        // originals are erased.
                        Entity e = new Insert2D();
                        ((Insert2D)e).SetName(m_name);
                        e.SetPoint(0, m_refPoint);
                        e.SetLayer(DB.GetCurrentLayer());

                        AddRubber(ref e, ref DB);

                        CompleteAddTool(ref DB);
                        CompleteEraseTool(ref DB, ref m_selected);
                    }
                    else
                    {
                        // Without replacement, the originals remain and only the selection is
                        // cleared.
                        DB.m_SelMgr.ClearSelection(ref DB);
                    }
                    break;
            }
        }


        /// <summary>
        /// The prompt follows m_State, so it names the click the tool is waiting for.
        /// </summary>
        public override string GetToolMessage()
        {

            string s = "";

            switch (m_State)
            {
                case 0: s = "Symbol Create Sorted: Enter reference point >"; break;
                case 1: s = "Symbol Create Sorted: Enter sort start point >"; break;
            }
            return s;

        }



    }
}
