/*
 * Hosts a 2-D drawing database inside a Windows Forms user control and exposes it to a host
 * application as a flat API of handle-based methods. Keyboard, mouse, wheel and scroll input is
 * turned into world coordinates through the database's pipeline and passed to its tool manager,
 * which runs the active interactive tool; the control repaints when the tool manager reports a
 * change. Most API methods do one of three things: start a named tool through InvokeTool; change
 * the current settings in m_DB.m_Vars when the handle is -1 or negative; or look an entity up by
 * handle, which the iterators report as its index, and edit it, then mark the drawing modified.
 * Selection edits are recorded through the undo manager, and drawings are read and written as LAS
 * or DXF. Print options are staged in fields, handed to a print dialog and then reset. While
 * m_LockRefresh is set, painting is suppressed; a one-shot timer clears it before a delayed
 * zoom-all.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CADEngine.NET;
using lorrira;
using Imaging = System.Drawing.Imaging;



namespace CADEngine.NET
{
    /// <summary>
    /// User control that owns one drawing database and routes Windows input into that database's
    /// tool manager. Handles and indexes arrive as long and are narrowed with an (int) cast before
    /// they reach the database. Entity methods generally return false, 0, -1 or an empty string
    /// when the handle does not resolve.
    /// </summary>
    public class CADControl : UserControl
    {
        /// <summary>
        /// The drawing database, created in the constructor and used by every method here. It is
        /// passed by ref into the tool, selection, undo, geometry and file helpers, so any of those
        /// helpers could replace the reference. PrintFiles and ObjectInfo hand this same object to
        /// their dialogs.
        /// </summary>
        public DBase m_DB;

        /// <summary>
        /// The print options from here down are staged by the Set and Enable print methods.
        /// PrintFiles copies them into the print dialog, and ResetPrintSettings puts them back to
        /// defaults once that dialog closes. m_Reprint is copied as well but is not one of the
        /// values that get reset.
        /// </summary>
        public int m_PrintLineWidth = 1;
        /// <summary>
        /// When true, Enter, Space, Escape, Ctrl+letter keys and Delete become tool-manager events
        /// or two-letter commands instead of the default handling. ProcessCommandString then only
        /// reports typed points through events and does not feed them to the active tool.
        /// </summary>
        public bool m_InterceptCommand;
        public bool m_AutoFocus;
        /// <summary>
        /// Mirrors AutoScroll. It is changed only through ShowScrollBars, which also centres both
        /// scroll thumbs when turning them on.
        /// </summary>
        public bool m_ShowScrollbars;
        public bool m_AllToBlack;
        public bool m_EnablePrintScale = true;
        public bool m_EnablePieceSelect = true;
        public bool m_EnableTileSelect = true;
        public bool m_LaunchPrintSetup = true;
        /// <summary>
        /// Print scale choice set by SetPrintScale and passed to the print dialog unchanged;
        /// ResetPrintSettings returns it to 0.
        /// </summary>
        public int m_ScaleType;
        public int m_PrinterPageDelay = 0;
        public string m_PrintHelpFilename;
        /// <summary>
        /// The notice flag, text and position below are set together by SetCopyrightNotice and
        /// passed to the print dialog.
        /// </summary>
        public bool m_ShowNotice = false;
        public string m_NoticeString;
        public Point2D m_dpNotice;
        /// <summary>
        /// Kept to 0, 1 or -1 by SetPrintReferenceMarkStyle; ResetPrintSettings sets it back to 0.
        /// </summary>
        public int m_PrintRefStyle;
        public string m_RestorePrintFolder;
        public bool m_Reprint;

        /// <summary>
        /// Host code subscribes to these events. Each is raised only through the matching public
        /// Fire method below, which other engine code can call because it is public.
        /// </summary>
        public event OnMeasureDistanceToolComplete MeasureDistanceToolComplete;
        public event OnMeasureAngleToolComplete MeasureAngleToolComplete;
        public event OnToolMeasureXYComplete ToolMeasureXYComplete;
        public event OnMeasureDistanceSegmentLength MeasureDistanceSegmentLength;
        public event OnNewCommand NewCommand;
        public event OnNewMessage NewMessage;
        public event OnSelectObject SelectObjectEvent;
        public event OnDeSelectAll DeSelectAllEvent;
        public event OnDeleteKey DeleteKey;
        public event OnDirectDistance DirectDistance;
        public event OnDrawingModified DrawingModified;
        public event OnEnterKey EnterKey;
        public event OnXY XY;
        public event OnUserToolLButtonDown UserToolLButtonDown;
        public event OnToolComplete ToolComplete;
        public event OnSpaceBar SpaceBar;
        public event OnNewCommandLine NewCommandLine;
        public event OnEscapeKey EscapeKey;
        public event OnUserToolInit UserToolInit;
        public event OnToolInit ToolInit;
        public event OnDimDistInput DimDistInput;
        public event OnDimStringInput DimStringInput;
        /// <summary>
        /// Delegate signatures for the events above. Parameter names show what each carries: d for
        /// a distance, a for an angle, x and y for coordinates, id for a tool or command id, and s
        /// for a string.
        /// </summary>
        public delegate void OnMeasureDistanceToolComplete(double d);
        public delegate void OnMeasureAngleToolComplete(double a);
        public delegate void OnToolMeasureXYComplete(double x, double y);
        public delegate void OnMeasureDistanceSegmentLength(double d);
        public delegate void OnNewCommand(int id);
        public delegate void OnNewMessage();
        public delegate void OnSelectObject();
        public delegate void OnDeSelectAll();
        public delegate void OnDeleteKey();
        public delegate void OnDimDistInput(double d);
        public delegate void OnDimStringInput(string s);
        public delegate void OnDirectDistance(double d);
        public delegate void OnDrawingModified();
        public delegate void OnEnterKey();
        public delegate void OnXY(double x, double y);
        public delegate void OnUserToolLButtonDown(double x, double y);
        public delegate void OnToolComplete(int id);
        public delegate void OnSpaceBar();
        public delegate void OnNewCommandLine();
        public delegate void OnEscapeKey();
        public delegate void OnUserToolInit();
        public delegate void OnToolInit(int id, bool b);

        /// <summary>
        /// While true, OnPaint draws nothing and both ZoomAllTool and ZoomRefresh return early. It
        /// is set through LockRefresh and cleared by LockRefresh(false) or by timer1_Tick.
        /// </summary>
        protected bool m_LockRefresh;
        /// <summary>
        /// Number of upcoming mouse-move messages that OnMouseMove should drop; it is set through
        /// SetIgnoreNextMouseMessage.
        /// </summary>
        protected int m_IgnoreNextMouseMessage;
        /// <summary>
        /// Set when an Alt+left click has started the auto-pan tool. The first mouse move with no
        /// button held clears it and returns to the default tool.
        /// </summary>
        protected bool m_AltKeyDown;

        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.BindingSource bindingSource1;
        /// <summary>
        /// One-shot timer used by DelayZoomAllTool; its tick handler disables it again after the
        /// first tick.
        /// </summary>
        private System.Windows.Forms.Timer timer1;
        /// <summary>
        /// One-shot timers that set focus to this control and to its parent 100 ms after SetFocus
        /// or SetFocusParent is called.
        /// </summary>
        private System.Windows.Forms.Timer SetFocusTimer;
        private System.Windows.Forms.Timer SetFocusTimer2;

        public CADControl()
        {
            // InitializeComponent must run first because it creates the timers and wires the
            // KeyPress and Scroll handlers. The styles set next are applied after the designer's
            // DoubleBuffered setting.
            InitializeComponent();

            // UserPaint together with AllPaintingInWmPaint makes OnPaint responsible for all
            // drawing, with no separate background erase. The legacy DoubleBuffer style is then
            // turned off explicitly.
            this.SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint, true);
            this.SetStyle(ControlStyles.DoubleBuffer, false);
            BackColor = Color.White;
            // The database gets a back reference to this control through m_CAD, so code that holds
            // only the database can reach the control and its Fire methods.
            m_DB = new DBase();
            m_DB.m_CAD = this;
            m_InterceptCommand = false;
            m_AutoFocus = true;
            m_ShowScrollbars = false;
            m_LockRefresh = false;
        }
        /// <summary>
        /// Each Fire method raises its event only when at least one handler is attached; with none
        /// attached it does nothing. Handlers run synchronously on the caller's thread, and their
        /// exceptions go back to the caller. The one exception is FireOnToolInit, which catches
        /// them.
        /// </summary>
        public void FireOnMeasureDistanceToolComplete(double d)
        {
            if (MeasureDistanceToolComplete != null)
                MeasureDistanceToolComplete(d);
        }
        public void FireOnMeasureAngleToolComplete(double angle)
        {
            if (MeasureAngleToolComplete != null)
                MeasureAngleToolComplete(angle);
        }
        public void FireOnToolMeasureXYComplete(double x, double y)
        {
            if (ToolMeasureXYComplete != null)
                ToolMeasureXYComplete(x, y);
        }
        public void FireOnMeasureDistanceSegmentLength(double d)
        {
            if (MeasureDistanceSegmentLength != null)
                MeasureDistanceSegmentLength(d);
        }
        public void FireOnNewCommand(int id)
        {
            if (NewCommand != null)
                NewCommand(id);
        }
        public void FireOnNewMessage()
        {
            if (NewMessage != null)
                NewMessage();
        }
        public void FireOnSelectObject()
        {
            if (SelectObjectEvent != null)
                SelectObjectEvent();
        }
        public void FireOnDeSelectAll()
        {
            if (DeSelectAllEvent != null)
                DeSelectAllEvent();
        }
        public void FireOnDimDistInput(double d)
        {
            if (DimDistInput != null)
                DimDistInput(d);
        }
        public void FireOnDimStringInput(string s)
        {
            if (DimStringInput != null)
                DimStringInput(s);
        }
        public void FireOnDeleteKey()
        {
            if (DeleteKey != null)
                DeleteKey();
        }
        public void FireOnDirectDistance(double d)
        {
            if (DirectDistance != null)
                DirectDistance(d);
        }
        public void FireOnDrawingModified()
        {
            if (DrawingModified != null)
                DrawingModified();
        }
        public void FireOnEnterKey()
        {
            if (EnterKey != null)
                EnterKey();
        }
        public void FireOnXY(double x, double y)
        {
            if (XY != null)
                XY(x, y);
        }
        public void FireOnUserToolLButtonDown(double x, double y)
        {
            if (UserToolLButtonDown != null)
                UserToolLButtonDown(x, y);
        }
        public void FireOnToolComplete(int id)
        {
            if (ToolComplete != null)
                ToolComplete(id);
        }
        public void FireOnSpaceBar()
        {
            if (SpaceBar != null)
                SpaceBar();
        }
        public void FireOnNewCommandLine()
        {
            if (NewCommandLine != null)
                NewCommandLine();
        }
        public void FireOnEscapeKey()
        {
            if (EscapeKey != null)
                EscapeKey();
        }
        public void FireOnUserToolInit()
        {
            if (UserToolInit != null)
                UserToolInit();
        }
        /// <summary>
        /// Exceptions from ToolInit handlers are caught and discarded, so a failing handler does
        /// not propagate into the code that is initialising the tool.
        /// </summary>
        public void FireOnToolInit(int id, bool b)
        {
            try
            {
                if (ToolInit != null)
                    ToolInit(id, b);
            }
            catch (System.Exception x)
            {
            }
        }
        /// <summary>
        /// The tool manager sees every key-down first, and only then does Delete get extra
        /// handling. With interception on, Delete raises the tool manager's delete-key path;
        /// otherwise the selection is erased as one undoable step. Exceptions from either step are
        /// swallowed.
        /// </summary>
        protected override void OnKeyDown(KeyEventArgs e)
        {
            try
            {
                m_DB.m_ToolMgr.OnKeyDown(ref e, ref m_DB);
                if (e.KeyCode == Keys.Delete)
                {
                    if (m_InterceptCommand)
                        m_DB.m_ToolMgr.FireOnDeleteKey(ref m_DB);
                    else
                        EraseSelected();
                }
            }
            catch (System.Exception x)
            {
            }
        }
        protected override void OnKeyUp(KeyEventArgs e)
        {
            try
            {
                // Repaints only when the tool manager reports that the key release changed
                // something.
                if (m_DB.m_ToolMgr.OnKeyUp(ref e, ref m_DB))
                    Refresh();
            }
            catch (System.Exception x)
            {
            }
        }
        /// <summary>
        /// Handles typed characters. With interception on, Enter (13), Space (32) and Escape (27)
        /// go to their tool-manager events, and the other Ctrl+letter codes 1 to 26 become
        /// commands. With interception off, every character goes to OnKeypress with the flag false.
        /// </summary>
        private void CADControl_KeyPress(System.Object sender, KeyPressEventArgs e)
        {
            try
            {
                // Enter (13) lies inside the 1 to 26 range tested further down, so it must be
                // matched here first or it would reach OnControlKeyCommands. Backspace (8) is
                // excluded from that range and falls through to OnKeypress, as does every code
                // above 26 that is not Space or Escape.
                if (m_InterceptCommand && e.KeyChar == 13)
                    m_DB.m_ToolMgr.FireOnEnterKey(ref m_DB);
                else if (m_InterceptCommand && e.KeyChar == 32)
                    m_DB.m_ToolMgr.FireOnSpaceBar(ref m_DB);
                else if (m_InterceptCommand && e.KeyChar == (char)27)
                    m_DB.m_ToolMgr.FireOnEscapeKey(ref m_DB);
                else if (m_InterceptCommand && e.KeyChar != 0x8 && (e.KeyChar >= 0x1 && e.KeyChar <= 0x1a))
                    OnControlKeyCommands(e.KeyChar);
                else if (m_DB.m_ToolMgr.OnKeypress(ref e, ref m_DB, m_InterceptCommand))
                    Refresh();
            }
            catch
            {

            }
        }
        /// <summary>
        /// Maps Ctrl+letter character codes, where Ctrl+A is 1 and Ctrl+Z is 26, to two-letter
        /// command strings for the tool manager. Only the ten codes listed are mapped. Any other
        /// code in the range, such as 9 from Tab or Ctrl+I, is ignored.
        /// </summary>
        protected void OnControlKeyCommands(char key)
        {
            try
            {
                if (key == 0x1) //CTRL-A
                    m_DB.m_ToolMgr.Send2LetterCommand(ref m_DB, "SA"); //Select All
                else if (key == 0x3)   // CTRL-C
                    m_DB.m_ToolMgr.Send2LetterCommand(ref m_DB, "CO"); // Copy Function
                else if (key == 0x7)   //CTRL-G
                    m_DB.m_ToolMgr.Send2LetterCommand(ref m_DB, "GP");
                else if (key == 0xE)   //CTRL-N
                    m_DB.m_ToolMgr.Send2LetterCommand(ref m_DB, "DX");
                else if (key == 0xF)   //CTRL-O
                    m_DB.m_ToolMgr.Send2LetterCommand(ref m_DB, "FO");
                else if (key == 0x10)  //CTRL-P
                    m_DB.m_ToolMgr.Send2LetterCommand(ref m_DB, "FP");
                else if (key == 0x13)  //CTRL-S
                    m_DB.m_ToolMgr.Send2LetterCommand(ref m_DB, "FS");
                else if (key == 0x15)  //CTRL-U
                    m_DB.m_ToolMgr.Send2LetterCommand(ref m_DB, "GX");
                else if (key == 0x18)  //CTRL-X
                    m_DB.m_ToolMgr.Send2LetterCommand(ref m_DB, "FX");
                else if (key == 0x1A)  //CTRL-Z
                    m_DB.m_ToolMgr.Send2LetterCommand(ref m_DB, "OO");
            }
            catch
            {
            }
        }
        protected override void OnMouseDown(MouseEventArgs e)
        {
            try
            {
                // Start runs for every button press, before the preview-mode check; it pairs with
                // the Stop call at the top of OnMouseUp.
                m_DB.m_ToolMgr.Start();
                // In preview mode a right click is consumed here: the base MouseDown event is not
                // raised and no repaint happens.
                if (e.Button == MouseButtons.Right && m_DB.m_Sys.m_PreviewMode)
                {
                    return;
                }

                base.OnMouseDown(e);
                if (e.Button == MouseButtons.Left)
                {
                    // Alt+left click switches to the auto-pan tool and sets m_AltKeyDown.
                    // OnMouseMove restores the default tool once a move arrives with no button
                    // held.
                    if (m_DB.m_ToolMgr.IsAltKey())
                    {
                        m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolAutoPan");
                        m_AltKeyDown = true;
                    }
                    // For the left button the order is: the event args go to the tool manager,
                    // then the world point to OnLButtonDown, then the screen position to
                    // MouseDown.
                    m_DB.m_ToolMgr.SetMouseEvents(ref e);
                    Point2D world = new Point2D(m_DB.m_Pipeline.ScreenToWorld(e.Location));
                    m_DB.m_ToolMgr.OnLButtonDown(world, ref m_DB);
                    m_DB.m_ToolMgr.MouseDown(e.Location);
                }
                else if (e.Button == MouseButtons.Right)
                {
                    // The right-button path does not call SetMouseEvents. The view used by
                    // WorldToScreen below is the one left after OnRButtonDown, so if that handler
                    // changed the view, the cursor is moved to follow m_DownPos.
                    Point2D world = m_DB.m_Pipeline.ScreenToWorld(e.Location);
                    m_DB.m_ToolMgr.OnRButtonDown(world, ref m_DB);
                    m_DB.m_ToolMgr.MouseDown(e.Location);
                    // Keep the Mouse cursor on the same world point:
                    Point screenPoint = m_DB.m_Pipeline.WorldToScreen(m_DB.m_ToolMgr.m_DownPos);
                    Cursor.Position = PointToScreen(screenPoint);
                }
                // Any press that was not consumed by preview mode ends with a full repaint.
                Refresh();
            }
            catch
            {
            }
        }
        /// <summary>
        /// Mirrors OnMouseDown. Stop is called first. The right button is handled before the base
        /// MouseUp event and the left button after it. For each button the tool manager receives
        /// the event args and screen position before the world-space button-up handler. A right
        /// release in preview mode returns early, so both base.OnMouseUp and Refresh are skipped
        /// for it.
        /// </summary>
        protected override void OnMouseUp(MouseEventArgs e)
        {
            try
            {
                m_DB.m_ToolMgr.Stop();
                if (e.Button == MouseButtons.Right)
                {
                    if (m_DB.m_Sys.m_PreviewMode)
                    {
                        return;
                    }
                    m_DB.m_ToolMgr.SetMouseEvents(ref e);
                    m_DB.m_ToolMgr.MouseUp(e.Location);

                    Point2D world = m_DB.m_Pipeline.ScreenToWorld(e.Location);
                    m_DB.m_ToolMgr.OnRButtonUp(world, ref m_DB);
                }
                base.OnMouseUp(e);
                if (e.Button == MouseButtons.Left)
                {
                    m_DB.m_ToolMgr.SetMouseEvents(ref e);
                    m_DB.m_ToolMgr.MouseUp(e.Location);

                    Point2D world = m_DB.m_Pipeline.ScreenToWorld(e.Location);
                    m_DB.m_ToolMgr.OnLButtonUp(world, ref m_DB);
                }
                Refresh();
            }
            catch
            {
            }
        }
        protected override void OnMouseMove(MouseEventArgs e)
        {
            try
            {
                // While the counter is positive, each move is dropped and the counter goes down by
                // one. With a count of 3, the next three moves are ignored and the fourth is
                // processed.
                if (m_IgnoreNextMouseMessage > 0)
                {
                    m_IgnoreNextMouseMessage--;
                    return;
                }
                // The counter is already zero or below at this point; this pins a negative value
                // back to zero.
                m_IgnoreNextMouseMessage = 0;
                // Important so VB send the mouse move to both forms.
                base.OnMouseMove(e);
                // A zero Button value means no button is held. An Alt auto-pan therefore ends on
                // the first move after the left button has been released: auto-pan is killed and
                // the select tool is started if no tool is running.
                if (m_AltKeyDown && (int)e.Button == 0)
                {
                    m_AltKeyDown = false;
                    m_DB.m_ToolMgr.KillAutoPan();
                    this.DefaultTool();
                    return;
                }
                Point screen = e.Location;
                Point2D world = m_DB.m_Pipeline.ScreenToWorld(screen);
                m_DB.m_ToolMgr.SetMouseEvents(ref e);
                // The tool manager chooses the cursor shape for the world point before handling
                // the move. A repaint happens only when OnMouseMove returns true.
                Cursor = m_DB.m_ToolMgr.GetCursor(world);
                if (m_DB.m_ToolMgr.OnMouseMove(world, ref m_DB))
                    Refresh();
            }
            catch
            {
            }
        }
        /// <summary>
        /// Zooms around the mouse position. The world point under the cursor is panned to the view
        /// centre and the cursor is moved to the screen centre. Then one zoom-in or zoom-out step
        /// follows, chosen by the sign of Delta. A Delta of 0 still pans and moves the cursor but
        /// does not zoom.
        /// </summary>
        protected override void OnMouseWheel(MouseEventArgs e)
        {
            try
            {
                base.OnMouseWheel(e);
                System.Drawing.Point screen = e.Location;
                Point2D world = m_DB.m_Pipeline.ScreenToWorld(screen);
                m_DB.m_Pipeline.Pan(world);
                Cursor.Position = PointToScreen(m_DB.m_Pipeline.GetScreenCenter());
                int delta = e.Delta;

                if (delta > 0)
                    ZoomInTool();
                else if (delta < 0)
                    ZoomOutTool();
            }
            catch
            {
            }
        }
        /// <summary>
        /// With m_LockRefresh set, nothing is drawn, not even the base background, so the control
        /// keeps its previous image until the lock is cleared. Otherwise DBDraw paints the database
        /// into the current client size. Exceptions raised while drawing are swallowed.
        /// </summary>
        protected override void OnPaint(PaintEventArgs pe)
        {
            try
            {
                if (!m_LockRefresh)
                {
                    base.OnPaint(pe);
                    Size size = this.ClientSize;
                    DBDraw.OnPaint(ref m_DB, size, pe);
                }
            }
            catch
            {
            }
        }

        /// <summary>
        /// Win32 MessageBeep, called only from StartDigitizer in this class.
        /// </summary>
        [DllImport("User32.dll", EntryPoint = "MessageBeep")]
        static extern bool MessageBeep(uint beepType);
        /// <summary>
        /// Counts above 100 are replaced by 1, so 150 drops one move while 100 drops a hundred.
        /// Zero or a negative count drops none.
        /// </summary>
        public void SetIgnoreNextMouseMessage(int cnt)
        {
            m_IgnoreNextMouseMessage = cnt;
            if (m_IgnoreNextMouseMessage > 100)
            {
                m_IgnoreNextMouseMessage = 1;
            }
        }

        /// <summary>
        /// Only LAS input is loaded here. A file qualifies by a .las extension in any letter case
        /// or by LASFormat.IsLAS, and is loaded with mergeReplace true, whereas LoadFile passes
        /// false. Any other file returns false without being read, and the view is not zoomed.
        /// </summary>
        public bool LoadDXFDefs(string fileName)
        {
            bool mergeReplace = true;
            if (Path.GetExtension(fileName).ToLower() == ".las" || LASFormat.IsLAS(fileName))
                return LASFormat.LoadLAS(ref m_DB, fileName, mergeReplace);
            return false;
        }
        public void UnloadUnusedSymbolDefinitions()
        {
            m_DB.RemovedUnusedDefs();
        }

        /// <summary>
        /// Returns GeomUtils' result unchanged. CreateSeamAllowanceFromSelected below calls the
        /// same routine and treats any result above zero as success, so zero or a negative value
        /// counts as failure there.
        /// </summary>
        public double CreateSeamAllowanceWithAreaFromSelected(double offset, bool miter)
        {
            return GeomUtils.CreateSeamAllowanceFromSelected(ref m_DB, offset, miter);
        }
        public bool CreateSeamAllowanceFromSelected(double offset, bool miter)
        {
            if (GeomUtils.CreateSeamAllowanceFromSelected(ref m_DB, offset, miter) > 0)
                return true;
            return false;
        }
        /// <summary>
        /// The seam allowance getters and setters that follow store their values in m_DB.m_Vars.
        /// Layer, line type and width are kept there as int, so the long arguments are narrowed by
        /// the cast.
        /// </summary>
        public void SetSeamAllowanceColor(Color color)
        {
            m_DB.m_Vars.m_SeamAlowanceColor = color;
        }
        public Color GetSeamAllowanceColor()
        {
            return m_DB.m_Vars.m_SeamAlowanceColor;
        }
        public void SetSeamAllowanceLayer(long layer)
        {
            m_DB.m_Vars.m_SeamAllowanceLayer = (int)layer;
        }
        public long GetSeamAllowanceLayer()
        {
            return m_DB.m_Vars.m_SeamAllowanceLayer;
        }
        public void SetSeamAllowanceLineType(long lineType)
        {
            m_DB.m_Vars.m_SeamAllowanceLineType = (int)lineType;
        }
        public long GetSeamAllowanceLineType()
        {
            return m_DB.m_Vars.m_SeamAllowanceLineType;
        }
        public void SetSeamAllowanceLineWidth(long lineWidth)
        {
            m_DB.m_Vars.m_SeamAllowanceLineWidth = (int)lineWidth;
        }
        public long GetSeamAllowanceLineWidth()
        {
            return m_DB.m_Vars.m_SeamAllowanceLineWidth;
        }
        public double ComputeAreaFromSelected()
        {
            return GeomUtils.ComputeAreaFromSelected(ref m_DB);
        }
        /// <summary>
        /// Splits the entity at two pick points. A count of 1 replaces the original with one piece;
        /// a count of 2 replaces it with two. Either way one undo step records erasing the original
        /// and adding the pieces. Nothing changes when the handle is unknown, the count is below 1
        /// or the first piece is null.
        /// </summary>
        public bool BreakEntity(long Handle, double pick1X, double pick1Y, double pick2X, double pick2Y)
        {
            bool bRet = false;
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                Point2D pick1 = new Point2D(pick1X, pick1Y);
                Point2D pick2 = new Point2D(pick2X, pick2Y);
                Entity pE1 = null;
                Entity pE2 = null;
                int cnt = GeomUtils.BreakEntity(pE, pick1, pick2, out pE1, out pE2);
                if (cnt >= 1 && pE1 != null)
                {
                    bRet = true;
                    m_DB.InitUndo(2); // Replace, Erase
                    m_DB.MarkOriginalUndo(ref pE, true); // Erase
                    m_DB.AddNewUndo(ref pE1);
                    if (cnt == 2 && pE2 != null)
                        m_DB.AddNewUndo(ref pE2);
                }
            }
            return bRet;
        }

        public void ParabolaTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolParabola");
        }
        /// <summary>
        /// True means only that both handles resolved; the outputs are whatever GeomUtils writes
        /// for the pick point, and its own outcome is not checked. When either handle is unknown,
        /// the outputs stay at 0.
        /// </summary>
        public bool ComputeIntersection(long Handle1, long Handle2, double pickX, double pickY, out double intersectionX, out double intersectionY)
        {
            bool bRet = false;
            intersectionX = intersectionY = 0;
            Entity pE1 = null;
            Entity pE2 = null;
            if (m_DB.GetEntityByHandle(out pE1, (int)Handle1) && m_DB.GetEntityByHandle(out pE2, (int)Handle2))
            {
                bRet = true;
                Point2D pickPoint = new Point2D(pickX, pickY);
                Point2D ret = new Point2D();
                GeomUtils.ComputeIntersection(out ret, pE1, pE2, pickPoint);
                intersectionX = ret.x;
                intersectionY = ret.y;
            }
            return bRet;
        }
        /// <summary>
        /// Static helper with no database access: it returns Math2D.StdAngle for the direction from
        /// the first point to the second.
        /// </summary>
        public static double ComputeLineAngle(double x1, double y1, double x2, double y2)
        {
            return Math2D.StdAngle(new Point2D(x1, y1), new Point2D(x2, y2));
        }
        /// <summary>
        /// Static wrappers around GeomUtils; the long result is passed straight through from it.
        /// </summary>
        public static long LocatePointAlongALine(double x1, double y1, double x2, double y2, double StartX, double StartY, double Dist, out double RetX, out double RetY)
        {
            RetX = RetY = 0;
            return GeomUtils.LocatePointAlongALine(x1, y1, x2, y2, StartX, StartY, Dist, out RetX, out RetY);
        }
        public static long LocatePointAlongAnArc(double x1, double y1, double x2, double y2, double x3, double y3, double StartX, double StartY, double Dist, out double RetX, out double RetY)
        {
            RetX = RetY = 0;
            return GeomUtils.LocatePointAlongAnArc(x1, y1, x2, y2, x3, y3, StartX, StartY, Dist, out RetX, out RetY);
        }
        public static long ComputeLineArcIntersection(double LineX1, double LineY1, double LineX2, double LineY2, double ArcX1, double ArcY1, double ArcX2, double ArcY2, double ArcX3, double ArcY3, out double Int1X, out double Int1Y, out double Int2X, out double Int2Y)
        {
            Int2X = Int2Y = Int1X = Int1Y = 0;
            return GeomUtils.ComputeLineArcIntersection(LineX1, LineY1, LineX2, LineY2, ArcX1, ArcY1, ArcX2, ArcY2, ArcX3, ArcY3, out Int1X, out Int1Y, out Int2X, out Int2Y);
        }
        /// <summary>
        /// Returns false with a 0,0 result for an unknown handle; otherwise the result and the
        /// point come from GeomUtils.
        /// </summary>
        public bool LocatePointAlongAnEntity(long Handle, double StartPointX, double StartPointY, double Distance, out double ReturnPointX, out double ReturnPointY)
        {
            bool bRet = false;
            ReturnPointX = ReturnPointY = 0;
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                bRet = GeomUtils.LocatePointAlongAnEntity(pE, StartPointX, StartPointY, Distance, out ReturnPointX, out ReturnPointY);
            }
            return bRet;
        }
        /// <summary>
        /// The centre is the middle of the entity's bounding box, not a centroid: bounds from (0,0)
        /// to (4,2) give (2,1).
        /// </summary>
        public bool ComputeCenter(long Handle, out double midx, out double midy)
        {
            bool bRet = false;
            Entity pE = null;
            midx = midy = 0;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                bRet = true;
                BRect2D b = pE.GetBounds(ref m_DB);
                Point2D cen = b.Center();
                midx = cen.x;
                midy = cen.y;
            }
            return bRet;
        }
        /// <summary>
        /// Each of these tool methods only starts a tool by name in the tool manager. The tool then
        /// runs through the mouse and keyboard handlers above, and no repaint is made here.
        /// </summary>
        public void SnapCenterTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSnapCenter");
        }
        public void SnapObjectTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSnapObject");
        }
        public void SnapMidPointTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSnapMidPoint");
        }
        public void SnapIntersectionTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSnapIntersection");
        }
        public void BreakEntityTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolBreak");
        }
        public void ChamferTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolChamfer");
        }
        public void FilletTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolFillet");
        }
        public void TrimTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolTrim");
        }
        public void ExtendTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolExtend");
        }
        /// <summary>
        /// Switches to the select tool only when no tool is running, so an active command is never
        /// replaced by this call.
        /// </summary>
        public void DefaultTool()
        {
            if (!m_DB.m_ToolMgr.InTool())
                m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSelect");
        }

        /// <summary>
        /// The Add methods build an entity from world coordinates, apply the current settings from
        /// m_DB.m_Vars and append it to the database. They return true and do not call Refresh.
        /// </summary>
        public bool AddLine(double StartX, double StartY, double EndX, double EndY)
        {
            Point2D start = new Point2D(StartX, StartY);
            Point2D end = new Point2D(EndX, EndY);
            Entity pE = new Line2D();
            pE.SetPoint(0, start);
            pE.SetPoint(1, end);
            pE.ApplyCurrentSettings(ref m_DB);
            m_DB.Add(ref pE);
            return true;
        }
        public bool CheckForUpdates()
        {
            return true;
        }
        public bool FTPUpload(string Filename)
        {
            return true;
        }
        /// <summary>
        /// Starts the one-shot timer1 for ms milliseconds; its tick clears m_LockRefresh and runs
        /// ZoomAllTool. On an empty drawing the timer is not started, so any lock set through
        /// LockRefresh stays in place.
        /// </summary>
        public void DelayZoomAllTool(int ms)
        {
            if (m_DB.GetEntityCount() == 0)
                return;
            timer1.Interval = ms;       // Adjust the timer interval as needed
            timer1.Enabled = true;
        }

        private void timer1_Tick(System.Object sender, System.EventArgs e)
        {
            // The lock must be cleared before ZoomAllTool, which returns at once while it is set.
            // Disabling the timer makes this handler run once per DelayZoomAllTool call.
            m_LockRefresh = false;
            timer1.Enabled = false;
            ZoomAllTool();
        }
        /// <summary>
        /// While the refresh lock is on, this call has no effect. DelayZoomAllTool is the path that
        /// unlocks first and then zooms.
        /// </summary>
        public void ZoomAllTool()
        {
            if (m_LockRefresh)
                return;
            m_DB.GetEntityCount();
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolZoomAll");
            ZoomRefresh();
        }
        /// <summary>
        /// The zoom-in, zoom-out, previous, marker and redraw tools act at once and repaint through
        /// ZoomRefresh, which respects the refresh lock. The window, pan and auto-pan tools only
        /// start the tool.
        /// </summary>
        public void ZoomInTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolZoomIn");
            ZoomRefresh();
        }
        public void ZoomOutTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolZoomOut");
            ZoomRefresh();
        }
        public void ZoomPreviousTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolZoomPrevious");
            ZoomRefresh();
        }
        public void LineTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolLine");
        }
        public void ZoomWindowTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolZoomWindow");
        }
        public void PanTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolPan");
        }
        public void AutoPanTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolAutoPan");
        }
        public void ZoomMarkerTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolZoomMarker");
            ZoomRefresh();
        }
        public bool RedrawTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolZoomRedraw");
            ZoomRefresh();
            return true;
        }
        /// <summary>
        /// Repaints unless m_LockRefresh is set.
        /// </summary>
        internal void ZoomRefresh()
        {
            if (m_LockRefresh)
                return;
            Refresh();
        }
        /// <summary>
        /// While locked, OnPaint, ZoomAllTool and ZoomRefresh skip their work. Refresh calls made
        /// elsewhere still reach OnPaint but draw nothing.
        /// </summary>
        public void LockRefresh(bool lockIt)
        {
            m_LockRefresh = lockIt;
        }
        public void CircleTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolCircle");
        }
        public void RectangleTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolRectangle");
        }
        public void PointTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolPoint");
        }
        /// <summary>
        /// Undo and redo change the database and then call Refresh directly rather than
        /// ZoomRefresh. With the lock set, that repaint still draws nothing.
        /// </summary>
        public void UndoTool()
        {
            m_DB.Undo();
            Refresh();
        }
        public void RedoTool()
        {
            m_DB.Redo();
            Refresh();
        }

        /// <summary>
        /// Clears the entities first and then the undo buffer, so no undo step refers to the
        /// removed entities. No repaint is made here.
        /// </summary>
        public void ClearDrawing()
        {
            m_DB.m_EntList.Clear();
            m_DB.m_UndoMgr.ClearUndoBuffer(ref m_DB);
        }

        /// <summary>
        /// The file filter only narrows what the dialog lists. LoadFile picks the reader by
        /// content, so a file that fails LASFormat.IsLAS is read as DXF whatever its extension.
        /// </summary>
        public void LoadDrawing()
        {
            OpenFileDialog dialog = new OpenFileDialog();
            dialog.Multiselect = false || false;
            dialog.InitialDirectory = "\\LAS\\";
            dialog.Filter = "LAS Files|*.las|DXF Files|*.dxf";
            if (dialog.ShowDialog() == DialogResult.OK)
            {
                string Filename = dialog.FileName;
                LoadFile(Filename);
            }
        }
        public bool AddPoint(double X, double Y)
        {
            Point2D point = new Point2D(X, Y);
            Entity pE = new PointObject2D();
            pE.SetPoint(0, point);
            pE.ApplyCurrentSettings(ref m_DB);
            m_DB.Add(ref pE);
            return true;
        }
        public bool IsLAS(string Filename)
        {
            if (LASFormat.IsLAS(Filename))
                return true;
            return false;
        }
        /// <summary>
        /// Chooses LAS or DXF reading by LASFormat.IsLAS. On success the view is zoomed to the
        /// drawing through ZoomAllTool, which does nothing while the refresh lock is set.
        /// </summary>
        private bool LoadFile(string Filename)
        {
            bool bRet = false;
            bool MergeReplace = false; // We are replacing files here NOT merging.
            if (LASFormat.IsLAS(Filename))
                bRet = LASFormat.LoadLAS(ref m_DB, Filename, MergeReplace);
            else
                bRet = DXFRead.LoadDXF(ref m_DB, Filename);
            if (bRet)
            {
                ZoomAllTool();
            }
            return bRet;
        }
        /// <summary>
        /// LoadLAS, LoadDXF and MergeDXF all go through LoadFile, so all three pick the format by
        /// content and replace rather than merge.
        /// </summary>
        public bool LoadLAS(string Filename)
        {
            return LoadFile(Filename);
        }
        public bool AddArc(double StartX, double StartY, double MidX, double MidY, double EndX, double EndY)
        {
            Point2D start = new Point2D(StartX, StartY);
            Point2D mid = new Point2D(MidX, MidY);
            Point2D end = new Point2D(EndX, EndY);
            Entity pE = new Arc2D();
            pE.SetPoint(0, start);
            pE.SetPoint(1, mid);
            pE.SetPoint(2, end);
            pE.ApplyCurrentSettings(ref m_DB);
            m_DB.Add(ref pE);
            return true;
        }
        public bool AddCircle(double CenterX, double CenterY, double OnCircleX, double OnCircleY)
        {
            Entity pE = new Circle2D();
            Point2D cen = new Point2D(CenterX, CenterY);
            Point2D on = new Point2D(OnCircleX, OnCircleY);
            pE.SetPoint(0, cen);
            pE.SetPoint(1, on);
            pE.ApplyCurrentSettings(ref m_DB);
            m_DB.Add(ref pE);
            return true;
        }
        /// <summary>
        /// The text is given the current text style before the common current settings are applied,
        /// so anything ApplyCurrentSettings sets is applied on top of that style.
        /// </summary>
        public bool AddText(double RefX, double RefY, string str)
        {
            Text2D text = new Text2D();
            Entity pE = text;
            text.SetPoint(0, new Point2D(RefX, RefY));
            text.SetText(str);
            text.SetTextSettings(m_DB.m_Vars.m_TS);
            pE.ApplyCurrentSettings(ref m_DB);
            m_DB.Add(ref pE);
            return true;
        }
        public bool AddParabola(double x1, double y1, double x2, double y2, double x3, double y3)
        {
            Point2D p1 = new Point2D(x1, y1);
            Point2D p2 = new Point2D(x2, y2);
            Point2D p3 = new Point2D(x3, y3);
            Entity pE = new Parabola2D();
            pE.SetPoint(0, p1);
            pE.SetPoint(1, p2);
            pE.SetPoint(2, p3);
            pE.ApplyCurrentSettings(ref m_DB);
            m_DB.Add(ref pE);
            return true;
        }

        /// <summary>
        /// Unlike the other Add methods, this one does not call ApplyCurrentSettings. The placement
        /// gets only the current symbol settings, the point and the name, and the name is not
        /// checked against existing definitions.
        /// </summary>
        public bool AddSymbol(string symbolName, double x, double y)
        {
            Insert2D insert = new Insert2D();
            insert.SetPoint(0, new Point2D(x, y));
            insert.SetSymbolSettings(m_DB.m_Vars.m_SS);
            insert.SetName(symbolName);
            Entity pE = insert;
            m_DB.Add(ref pE);
            return true;
        }
        /// <summary>
        /// Layer indexes go straight to the layer manager after narrowing to int.
        /// </summary>
        public string GetLayerName(long Index)
        {
            return m_DB.m_LayerMgr.GetLayerName((int)Index);
        }
        public bool GetLayerHasData(long Index)
        {
            return m_DB.m_LayerMgr.GetLayerHasData(ref m_DB, (int)Index);
        }
        /// <summary>
        /// Goes through AddLayer, and any non-negative result counts as success.
        /// </summary>
        public bool SetLayerName(long Layer, string Name)
        {
            if (m_DB.m_LayerMgr.AddLayer((int)Layer, Name) >= 0)
                return true;
            return false;
        }
        /// <summary>
        /// A handle of exactly -1 sets the current layer for later entities and does not mark the
        /// drawing modified. Any other value is looked up as an entity. On success the entity's
        /// layer changes and SetModified raises the drawing-modified event.
        /// </summary>
        public bool SetLayer(long Handle, long Index)
        {
            Entity pE = null;
            if (Handle == -1)
            {
                m_DB.m_Vars.m_Layer = (int)Index;
                return true;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                pE.SetLayer((int)Index);
                SetModified();
                return true;
            }
            return false;
        }
        /// <summary>
        /// Changes layer visibility and marks the drawing modified; the change shows on the next
        /// repaint.
        /// </summary>
        public void SetLayerDisplay(long Index, bool bDisplay)
        {
            m_DB.m_LayerMgr.SetLayerState((int)Index, bDisplay);
            SetModified();
        }
        public void InterceptCommand(bool Activate)
        {
            m_InterceptCommand = Activate;
        }
        /// <summary>
        /// m_Input is the tool manager's typed command text. ClearCommand empties it,
        /// GetCommandLine reads it, and ProcessEnterKey consumes it.
        /// </summary>
        public void ClearCommand()
        {
            m_DB.m_ToolMgr.m_Input = String.Empty;
        }
        public long IsCommand()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public string GetCommandLine()
        {
            return m_DB.m_ToolMgr.m_Input;
        }
        public void SetAutoFocus(bool bAutoFocus)
        {
            m_AutoFocus = bAutoFocus;
        }
        public void SetUseToolDialogs(bool bUseDialogs)
        {
            m_DB.m_ToolMgr.UseToolDialogs(bUseDialogs);
        }

        /// <summary>
        /// Copies, scale and rotation are handed to the tool manager for the tools that use them;
        /// nothing is checked or converted here beyond narrowing the count to int.
        /// </summary>
        public void SetToolNumCopies(long NumCopies)
        {
            m_DB.m_ToolMgr.SetNumCopies((int)NumCopies);
        }
        public void SetToolScale(double ScaleX, double ScaleY)
        {
            m_DB.m_ToolMgr.SetScale(ScaleX, ScaleY);
        }
        public void SetToolRotationAngle(double Angle)
        {
            m_DB.m_ToolMgr.SetRotation(Angle);
        }
        public int IsTool()
        {
            return m_DB.m_ToolMgr.IsTool();
        }
        public bool SendCommand(long CommandID)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED - NOT USED BY LISA");
            return false;
        }
        public long GetCommandID(out string CommandName)
        {
            CommandName = "";
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED - NOT USED BY LISA");
            return 0;
        }
        public string GetDrawingName()
        {
            return m_DB.GetDrawingName();
        }
        public string GetToolMessage()
        {
            return m_DB.m_ToolMgr.GetCurrentToolMessage(ref m_DB);
        }
        public void SetFilterName(out string Name)
        {
            Name = "";
            MessageBox.Show("NOT IMPLEMENTED IN CADENGINE4 !!!");
        }
        public bool IsAnythingSelected()
        {
            return m_DB.m_SelMgr.IsAnythingSelected(ref m_DB);
        }
        public bool GetArcData(long Handle, out double CenterX, out double CenterY, out double Radius, out double StartAng, out double SpanAng)
        {
            CenterX = CenterY = Radius = StartAng = SpanAng = 0;
            return DBUtil.GetArcData(ref m_DB, (int)Handle, out CenterX, out CenterY, out Radius, out StartAng, out SpanAng);
        }
        /// <summary>
        /// The translation is the offset point minus the reference point: reference (1,1) and
        /// offset (4,5) move the selection by (3,4). The selection is read first, then the active
        /// tool is aborted, then the list is transformed as one undoable step. Invalidate queues a
        /// repaint instead of drawing at once.
        /// </summary>
        public bool MoveSelected(double RefX, double RefY, double OffX, double OffY)
        {
            EntList entList = new EntList();
            m_DB.GetSelectedEntities(ref entList);
            Point2D refPoint = new Point2D(RefX, RefY);
            Point2D delPoint = new Point2D(new Point2D(OffX, OffY) - refPoint);
            Matrix matrix = new Matrix();
            matrix.ConcatTranslation(delPoint);
            m_DB.m_ToolMgr.AbortTool(ref m_DB);
            bool bRet = m_DB.TransformSelectedMakeUndoable(ref entList, ref matrix, false, false);

            Invalidate();
            return bRet;
        }
        /// <summary>
        /// Scales about the reference point with a rotation of 0. Unlike MoveSelected, it does not
        /// invalidate the control.
        /// </summary>
        public bool ScaleSelected(double RefX, double RefY, double ScaleX, double ScaleY)
        {
            EntList entList = new EntList();
            m_DB.GetSelectedEntities(ref entList);
            
            // Guard against a zero scale, which leads to divide by zero errors in client code.
            if (ScaleX == 0)
                ScaleX = 1;
            if (ScaleY == 0)
                ScaleY = 1;

            Point2D refPoint = new Point2D(RefX, RefY);
            double angle = (double)0.0;
            Matrix matrix = new Matrix();
            matrix.Transformation2D(refPoint, ScaleX, ScaleY, angle);
            m_DB.m_ToolMgr.AbortTool(ref m_DB);
            return m_DB.TransformSelectedMakeUndoable(ref entList, ref matrix, false, false);
        }
        /// <summary>
        /// Mirrors in five steps: move the axis start to the origin, turn the axis onto the x
        /// direction, flip y, turn back, then move back. For a vertical axis through the origin,
        /// the point (1,0) becomes (0,-1), flips to (0,1) and turns back to (-1,0).
        /// </summary>
        public bool MirrorSelected(double AxisX0, double AxisY0, double AxisX1, double AxisY1, bool MakeCopy)
        {
            Point2D axisPoint0 = new Point2D(AxisX0, AxisY0);
            Point2D axisPoint1 = new Point2D(AxisX1, AxisY1);

            double axisAngle = axisPoint0.Angle(axisPoint1);
            Matrix matrix = new Matrix();
            matrix.ConcatTranslation(-axisPoint0);
            matrix.ConcatRotation(-1.0 * axisAngle);
            matrix.ConcatScale(1.0, -1.0);
            matrix.ConcatRotation(axisAngle);
            matrix.ConcatTranslation(axisPoint0);
            EntList entList = new EntList();
            m_DB.GetSelectedEntities(ref entList);
            m_DB.m_ToolMgr.AbortTool(ref m_DB);
            // The MakeCopy flag is passed through, so the mirrored result can be added as copies
            // rather than replacing the selection.
            return m_DB.TransformSelectedMakeUndoable(ref entList, ref matrix, MakeCopy, true);
        }
        /// <summary>
        /// Only a negative count is replaced by 1; zero is passed on as it is. The copies come from
        /// GeomUtils.ComputeCopiedEntities and are recorded as one Add undo step, with one
        /// AddNewUndo per copy. The method returns false, with nothing recorded, when nothing is
        /// selected.
        /// </summary>
        public bool CopySelected(double RefX, double RefY, double OffX, double OffY, long NumCopies)
        {
            if (NumCopies < 0)
                NumCopies = 1;
            EntList selList = new EntList();
            m_DB.GetSelectedEntities(ref selList);
            int size = selList.Count;
            if (size > 0)
            {
                Point2D refPoint = new Point2D(RefX, RefY);
                Point2D delPoint = new Point2D(OffX, OffY);

                EntList newList = new EntList();
                GeomUtils.ComputeCopiedEntities(ref newList, ref selList, refPoint, delPoint, NumCopies);
                m_DB.InitUndo((int)UndoMgr.UndoId.Add);
                int cnt = newList.Count;
                for (int i = 0; i < cnt; i++)
                {
                    Entity pE = newList.Get(i);
                    m_DB.AddNewUndo(ref pE);
                }
            }
            if (size > 0)
                return true;
            return false;
        }
        public bool RotateSelected(double RefX, double RefY, double dAngle)
        {
            EntList entList = new EntList();
            m_DB.GetSelectedEntities(ref entList);

            Point2D refPoint = new Point2D(RefX, RefY);
            Matrix matrix = new Matrix();
            matrix.Transformation2D(refPoint, 1.0, 1.0, dAngle);
            m_DB.m_ToolMgr.AbortTool(ref m_DB);
            return m_DB.TransformSelectedMakeUndoable(ref entList, ref matrix, false, true);
        }
        public bool AlignSelected(double P0_X, double P0_Y, double P1_X, double P1_Y, double P2_X, double P2_Y, double P3_X, double P3_Y)
        {
            m_DB.m_ToolMgr.AlignSelected(ref m_DB, P0_X, P0_Y, P1_X, P1_Y, P2_X, P2_Y, P3_X, P3_Y);
            return true;
        }
        /// <summary>
        /// One copy with reference and offset both at the origin.
        /// </summary>
        public bool DuplicateSelected()
        {
            return CopySelected(0.0, 0.0, 0.0, 0.0, 1);
        }
        /// <summary>
        /// Marks the database modified, then raises the drawing-modified event through the tool
        /// manager. The entity setters in this class call it after changing an entity, but not when
        /// they change only the current settings.
        /// </summary>
        public void SetModified()
        {
            m_DB.DrawingModified();
            m_DB.m_ToolMgr.FireOnDrawingModified(ref m_DB);
        }

        /// <summary>
        /// The Color overload puts the target into RGB mode, and the long overload puts it back to
        /// an indexed colour. Both treat only -1 as the current-settings target; any other value is
        /// looked up as an entity.
        /// </summary>
        public void SetColorRGB(long Handle, Color Color)
        {
            SetColor(Handle, Color);
        }
        public bool SetColor(long Handle, Color Color)
        {
            Entity pE = null;
            if (Handle == -1)
            {
                m_DB.m_Vars.m_UseRGB = true;
                m_DB.m_Vars.m_Red = Color.R;
                m_DB.m_Vars.m_Green = Color.G;
                m_DB.m_Vars.m_Blue = Color.B;
                return true;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                pE.SetUseRGB(true);
                pE.SetRGB(Color.R, Color.G, Color.B);
                SetModified();
                return true;
            }
            return false;
        }
        public bool SetColor(long Handle, long Color)
        {
            Entity pE = null;
            if (Handle == -1)
            {
                m_DB.m_Vars.m_UseRGB = false;
                m_DB.m_Vars.m_Color = (int)Color;
                return true;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                pE.SetUseRGB(false);
                pE.SetColor((int)Color);
                SetModified();
                return true;
            }
            return false;
        }
        /// <summary>
        /// Returns the indexed colour even when the target is in RGB mode; GetColorRGB reads the
        /// RGB values. An unknown handle gives 0.
        /// </summary>
        public long GetColor(long Handle)
        {
            Entity pE = null;
            if (Handle == -1)
            {
                return m_DB.m_Vars.m_Color;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                return pE.GetColor();
            }
            return 0;
        }
        /// <summary>
        /// The iteration methods move the database's single current-entity cursor and report its
        /// index as the handle. On failure the handle is 0, except in FirstSelected and
        /// NextSelected, where it is -1. GetCurrentEntity, SetCurrentEntity, GetLastHandle and
        /// IsDrawingEmpty use the same cursor, so calling them between Next calls changes where
        /// iteration continues.
        /// </summary>
        public bool First(out long Handle)
        {
            Entity pE = null;
            Handle = 0;
            bool bRet = m_DB.First(out pE);
            if (bRet)
            {
                Handle = m_DB.GetCurrentIndex();
            }
            return bRet;
        }
        public bool Next(out long Handle)
        {
            Entity pE = null;
            Handle = 0;
            bool bRet = m_DB.Next(out pE);
            if (bRet)
            {
                Handle = m_DB.GetCurrentIndex();
            }
            return bRet;
        }
        public bool FirstValid(out long Handle)
        {
            Entity pE = null;
            Handle = 0;
            bool bRet = m_DB.FirstValid(out pE);
            if (bRet)
            {
                Handle = m_DB.GetCurrentIndex();
            }
            return bRet;
        }
        public bool NextValid(out long Handle)
        {
            Entity pE = null;
            Handle = 0;
            bool bRet = m_DB.NextValid(out pE);
            if (bRet)
            {
                Handle = m_DB.GetCurrentIndex();
            }
            return bRet;
        }
        public bool Last(out long Handle)
        {
            Entity pE = null;
            Handle = 0;
            bool bRet = m_DB.Last(out pE);
            if (bRet)
            {
                Handle = m_DB.GetCurrentIndex();
            }
            return bRet;
        }
        /// <summary>
        /// The handle is taken by ref, but its incoming value is overwritten before the cursor
        /// moves back, so only the cursor position matters.
        /// </summary>
        public bool Previous(ref long Handle)
        {
            Entity pE = null;
            Handle = 0;
            bool bRet = m_DB.Prev(out pE);
            if (bRet)
            {
                Handle = m_DB.GetCurrentIndex();
            }
            return bRet;
        }
        /// <summary>
        /// Repaints the whole control; the handle is not used.
        /// </summary>
        public bool Draw(long Handle)
        {
            Refresh();
            return true;
        }
        public long GetKind(long Handle)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                return (long)pE.GetKind();
            }
            return 0;
        }
        public long GetPointCount(long Handle)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                return (long)pE.GetPointCount();
            }
            return 0;
        }
        public bool GetCurrentEntity(out long Handle)
        {
            Handle = m_DB.GetCurrentIndex();
            return true;
        }
        public bool SetCurrentEntity(long Handle)
        {
            m_DB.SetCurrentIndex((int)Handle);
            return true;
        }
        /// <summary>
        /// The index must pass InPointRange. An out-of-range index or an unknown handle returns
        /// false, with X and Y left at 0.
        /// </summary>
        public bool GetPoint(long Handle, long Index, out double X, out double Y)
        {
            X = 0; Y = 0;
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.InPointRange((int)Index))
                {
                    Point2D p = pE.GetPoint((int)Index);
                    X = p.x;
                    Y = p.y;
                    return true;
                }
            }
            return false;
        }
        /// <summary>
        /// Changes the point without calling SetModified and without a repaint.
        /// </summary>
        public bool SetPoint(long Handle, long Index, double X, double Y)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.InPointRange((int)Index))
                {
                    Point2D p = new Point2D(X, Y);
                    pE.SetPoint((int)Index, p);
                    return true;
                }
            }
            return false;
        }
        public bool FirstSelected(out long Handle)
        {
            Entity pE = null;
            Handle = -1;
            bool bRet = m_DB.FirstSelected(out pE);
            if (bRet)
            {
                Handle = m_DB.GetCurrentIndex();
            }
            return bRet;
        }
        public bool NextSelected(out long Handle)
        {
            Entity pE = null;
            Handle = -1;
            bool bRet = m_DB.NextSelected(out pE);
            if (bRet)
            {
                Handle = m_DB.GetCurrentIndex();
            }
            return bRet;
        }
        public long GetSelectionCount()
        {
            return m_DB.m_SelMgr.GetCount(ref m_DB);
        }
        /// <summary>
        /// Returns the index that FindObject reports at the world point, or -1 when nothing is
        /// found there.
        /// </summary>
        public long FindEntity(double X, double Y)
        {
            long index = -1;
            Entity pE = null;
            Point2D point = new Point2D(X, Y);
            int i = 0;
            if (m_DB.FindObject(point, out pE, out i))
            {
                index = i;
            }
            return index;
        }
        /// <summary>
        /// The Color overload passes only R, G and B to the RGB filter, dropping alpha. The long
        /// overload passes an indexed colour with a trailing -1.
        /// </summary>
        public bool SetSelectionFilter(long Kind, long Layer, Color Color, long LineType, long LineWidth)
        {
            int R = Color.R;
            int G = Color.G;
            int B = Color.B;
            bool bRet = m_DB.m_SelMgr.SetSelectionFilterByRGB((int)Kind, (int)Layer, R, G, B, (int)LineType, (int)LineWidth);
            return bRet;
        }
        public bool SetSelectionFilter(long Kind, long Layer, long Color, long LineType, long LineWidth)
        {
            bool bRet = m_DB.m_SelMgr.SetSelectionFilter((int)Kind, (int)Layer, (int)Color, (int)LineType, (int)LineWidth, -1);
            return bRet;
        }
        public bool SetSelectionFilterByRGB(long Kind, long Layer, long R, long G, long B, long LineType, long LineWidth)
        {
            bool bRet = m_DB.m_SelMgr.SetSelectionFilterByRGB((int)Kind, (int)Layer, (int)R, (int)G, (int)B, (int)LineType, (int)LineWidth);
            return bRet;
        }
        public bool ClearSelectionFilter()
        {
            m_DB.m_SelMgr.ClearSelectionFilter();
            return true;
        }
        public bool SetSelectionFilterActive(bool bActive)
        {
            m_DB.m_SelMgr.SetSelectionFilterActive(bActive);
            return true;
        }
        /// <summary>
        /// Clones with an identity matrix and appends the clone. The new handle is taken as the
        /// last index, so with ten entities the copy becomes 10. Returns -1 for an unknown handle.
        /// </summary>
        public long DuplicateEntity(long Handle)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                Matrix m = new Matrix();
                Entity pENew = pE.Clone(m);
                m_DB.Add(ref pENew);
                return m_DB.GetCount() - 1;
            }
            return -1;
        }
        /// <summary>
        /// The offset point is passed to ConcatSymbolTransformation twice, together with the two
        /// scales and the rotation; the clone is appended and its handle taken as the last index.
        /// </summary>
        public long DuplicateEntityWithTransform(long Handle, double OffsetX, double OffsetY, double ScaleX, double ScaleY, double Rotation)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                Matrix m = new Matrix();
                Point2D p = new Point2D(OffsetX, OffsetY);
                m.ConcatSymbolTransformation(p, ScaleX, ScaleY, Rotation, p);
                Entity pENew = pE.Clone(m);
                m_DB.Add(ref pENew);
                return m_DB.GetCount() - 1;
            }
            return -1;
        }
        /// <summary>
        /// Returns the handle of the last entity, or 0 for an empty drawing. For example, with
        /// entities 0 to 9 it returns 9.
        /// </summary>
        public long GetLastHandle()
        {
            Entity pE = null;
            if (m_DB.Last(out pE))
                return m_DB.GetCurrentIndex();
            return 0;
        }
        public bool IsSelected(long Handle)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                return pE.IsSelected();
            }
            return false;
        }
        /// <summary>
        /// Valid means the handle resolves and the entity is not flagged as erased; erased entities
        /// can still be looked up by handle.
        /// </summary>
        public bool IsValid(long Handle)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                return !pE.IsErased();
            }
            return false;
        }
        public void SelectWindowTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSelectWindow");
        }
        public void SelectionTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSelect");
        }
        public void SetAddToSelection(bool bAdd)
        {
            m_DB.m_SelMgr.SetAddToMode(bAdd);
        }
        /// <summary>
        /// SelectAll and DeSelectAll both call the selection manager's SelectAll; the flag true
        /// selects every entity and false clears the selection.
        /// </summary>
        public bool SelectAll()
        {
            m_DB.m_SelMgr.SelectAll(ref m_DB, true);
            Refresh();
            return true;
        }
        public bool DeSelectAll()
        {
            m_DB.m_SelMgr.SelectAll(ref m_DB, false);
            Refresh();
            return true;
        }
        public bool SelectWindow(double LLx, double LLy, double URx, double URy)
        {
            m_DB.m_SelMgr.SelectWindow(ref m_DB, LLx, LLy, URx, URy); ;
            Refresh();
            return false;
        }
        public bool SelectCrossing(double LLx, double LLy, double URx, double URy)
        {
            m_DB.m_SelMgr.SelectCrossing(ref m_DB, LLx, LLy, URx, URy);
            Refresh();
            return false;
        }
        public void SelectCrossingTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSelectCrossing");
        }
        public bool SelectObject(double X, double Y)
        {
            m_DB.m_SelMgr.SelectObject(ref m_DB, X, Y);
            Refresh();
            return true;
        }
        public void SelectObjectTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSelectObject");
        }
        /// <summary>
        /// Selects by handle without a repaint, unlike SelectObject and SelectAll.
        /// </summary>
        public bool Select(long _Handle)
        {
            int Handle = (int)_Handle;
            m_DB.m_SelMgr.Select(ref m_DB, Handle);
            return true;
        }
        public bool ReverseSelection()
        {
            return SelectInvert();
        }
        public bool SelectInvert()
        {
            m_DB.m_SelMgr.SelectInvert(ref m_DB);
            Refresh();
            return true;
        }
        public int SelectSymbolsByName(string Name)
        {
            return m_DB.m_SelMgr.SelectSymbolsByName(ref m_DB, Name);
        }
        public void SetSelectionMode(bool bSelect)
        {
            m_DB.m_SelMgr.SetSelectionMode(bSelect);
        }
        public void ArcTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolArc");
        }
        public void ContinuousLineTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolPolyline");
        }
        public void MoveTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolMove");
        }
        public void RotateTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolRotate");
        }
        public void ScaleTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolScale");
        }
        public void MirrorTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolMirror");
        }
        public void CopyTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolCopy");
        }
        public void RadialCopyTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolRadialCopy");
        }
        /// <summary>
        /// The span angle is stored through Util.ToRad and read back through Util.ToDeg, so the
        /// getter returns the angle in the same units the setter was given.
        /// </summary>
        public void SetRadCopySpanAngle(double SpanAngle)
        {
            m_DB.m_Vars.m_RadAngle = Util.ToRad(SpanAngle);
        }
        public void SetRadCopyNumCopies(long NumCopies)
        {
            m_DB.m_Vars.m_RadCopies = (int)NumCopies;
        }
        public double GetRadCopySpanAngle()
        {
            return Util.ToDeg(m_DB.m_Vars.m_RadAngle);
        }
        public long GetRadCopyNumCopies()
        {
            return m_DB.m_Vars.m_RadCopies;
        }
        /// <summary>
        /// Passing a null point leaves the placement to the interactive tool; SymbolPlace supplies
        /// the point directly.
        /// </summary>
        public void SymbolPlaceTool(string Name)
        {
            m_DB.m_ToolMgr.SymbolPlace(ref m_DB, Name, null);
        }
        public bool SymbolPlace(string Name, double X, double Y)
        {
            m_DB.m_ToolMgr.SymbolPlace(ref m_DB, Name, new Point2D(X, Y));
            return true;
        }
        public void SymbolCreateTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSymbolCreate");
        }
        /// <summary>
        /// Returns whether the erase tool could be invoked, and repaints either way.
        /// </summary>
        public bool EraseTool()
        {
            bool bRet = m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolErase");
            Refresh();
            return bRet;
        }
        public void ExplodeTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolExplode");
            Refresh();
        }
        public void AlignTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolAlign");
            Refresh();
        }
        public void MeasureDistanceTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolMeasureDistance");
            Refresh();
        }
        public void StretchTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolStretch");
            Refresh();
        }
        public void MovePointTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolMovePoint");
            Refresh();
        }
        public void MeasureAngleTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolMeasureAngle");
            Refresh();
        }
        public void MeasureXYTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolMeasureXY");
            Refresh();
        }
        public void SelectAdjoiningTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSelectAdjoining");
        }
        // These two are Erase and Select.
        public bool SetSelected(long Handle, bool Selected)
        {
            m_DB.m_SelMgr.SetSelected(ref m_DB, (int)Handle, Selected);
            return true;
        }
        // See previous function
        public bool SetErased(long Handle, bool Erased)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
                pE.SetErase(Erased ? 1 : 0);
            return true;
        }
        public void SetPickCursor(bool Enable)
        {
            m_DB.m_SelMgr.m_PickCursor = Enable;
        }
        public bool GetPickCursor()
        {
            return m_DB.m_SelMgr.m_PickCursor;
        }
        public void SetRelativeMode(bool RelMode)
        {
            m_DB.m_Vars.m_RelativeMode = RelMode;
        }
        public bool GetRelativeMode()
        {
            return m_DB.m_Vars.m_RelativeMode;
        }
        /// <summary>
        /// AutoScroll follows the flag. Turning the bars on re-centres both thumbs through
        /// ResetScrollBars before the control is invalidated.
        /// </summary>
        public void ShowScrollBars(bool Show)
        {
            m_ShowScrollbars = Show;
            AutoScroll = m_ShowScrollbars;
            if (m_ShowScrollbars)
                ResetScrollBars();
            Invalidate();
        }

        /// <summary>
        /// Both bars get a 0 to 100 range with the thumb at 50. CADControl_Scroll works from the
        /// change between old and new values, so only differences from this midpoint matter.
        /// </summary>
        private void ResetScrollBars()
        {
            if (!AutoScroll)
                return;
            HorizontalScroll.Minimum = 0;
            HorizontalScroll.Maximum = 100;
            HorizontalScroll.LargeChange = 10;
            HorizontalScroll.SmallChange = 1;
            HorizontalScroll.Value = 50;

            VerticalScroll.Minimum = 0;
            VerticalScroll.Maximum = 100;
            VerticalScroll.LargeChange = 10;
            VerticalScroll.SmallChange = 1;
            VerticalScroll.Value = 50;
        }

        /// <summary>
        /// Both return true whatever the tool manager does; for the sorted variant, sortOK is the
        /// only outcome reported.
        /// </summary>
        public bool SymbolCreate(string Name, double X, double Y)
        {
            m_DB.m_ToolMgr.SymbolCreate(ref m_DB, Name, new Point2D(X, Y));
            return true;
        }
        public bool SymbolCreateSorted(string name, double refX, double refY, double sortStartPointX, double sortStartPointY, bool clockwise, int[] layers, out bool sortOK)
        {
            m_DB.m_ToolMgr.SymbolCreateSorted(ref m_DB, name, new Point2D(refX, refY), new Point2D(sortStartPointX, sortStartPointY), clockwise, layers, out sortOK);
            return true;
        }

        /// <summary>
        /// Turns the selection into a new symbol definition and a placement of it. It returns false
        /// when nothing is selected or the name already exists.
        /// </summary>
        public bool SymbolCreateAutoRefPoint(string Name)
        {
            bool bRet = false;
            if (m_DB.m_SelMgr.GetCount(ref m_DB) > 0)
            {
                if (!m_DB.m_SymDefs.HasDef(Name))
                {
                    bRet = true;
                    EntList pList = new EntList();
                    m_DB.GetSelectedEntities(ref pList);
                    BRect2D b = pList.GetBounds(ref m_DB);
                    Point2D p = b.Center();  // REF POINT IS AT CENTER OF BOUNDS
                    Matrix m = new Matrix();
                    EntList pSymList = null;
                    // The definition is built from clones made with an identity matrix, keeping
                    // the same coordinates relative to the reference point stored with it.
                    pList.Clone(out pSymList, m);
                    m_DB.m_SymDefs.NewDef(Name, new Point2D(p.x, p.y), ref pSymList);
                    // The placement sits at the same reference point the definition was stored
                    // with, so the drawing looks the same after the swap.
                    Entity pE = new Insert2D();
                    pE.ApplyCurrentSettings(ref m_DB);
                    ((Insert2D)pE).SetSymbolSettings(m_DB.m_Vars.m_SS);
                    ((Insert2D)pE).SetPoint(0, p);
                    ((Insert2D)pE).SetName(Name);

                    // The selected originals are erased and the placement is added in one
                    // Erase_Add undo step.
                    m_DB.InitUndo((int)UndoMgr.UndoId.Erase_Add);
                    m_DB.MarkOriginalUndo(ref pList);
                    m_DB.AddNewUndo(ref pE);
                }
            }
            return bRet;
        }
        /// <summary>
        /// When several selected placements sit on the layer, the last one in selection order wins.
        /// True is returned even when none matches, with both outputs left at 0.
        /// </summary>
        public bool GetSelectedSymbolRefPoint(int layerToFind, out double refX, out double refY)
        {
            refX = 0;
            refY = 0;
            EntList entList = new EntList();
            m_DB.GetSelectedEntities(ref entList);

            for (int i = 0; i < entList.Count(); i++)
            {
                Entity pE = entList[i];
                int layer = pE.GetLayer();
                if (pE.GetKind() == (int)Entity.Kind.INSERT && layer == layerToFind)
                {
                    refX = pE.GetFirstPoint().x;
                    refY = pE.GetFirstPoint().y;
                }
            }
            return true;
        }
        // based on SymbolCreateAutoRefPoint()
        public bool SymbolCreateSortedAutoRefPoint(string Name, double sortStartX, double sortStartY, bool clockwise, int[] layersIn, out bool sortOK)
        {
            sortOK = false;
            if (m_DB.m_SelMgr.GetCount(ref m_DB) == 0)
            {
                MessageBox.Show("No entities selected.");
                return false;
            }
            if (m_DB.m_SymDefs.HasDef(Name))
            {
                MessageBox.Show($"Symbol name: {Name} already exists.");
                return false;
            }

            EntList pList = new EntList();
            m_DB.GetSelectedEntities(ref pList);

            BRect2D b = pList.GetBounds(ref m_DB);
            Point2D p = b.Center();  // REF POINT IS AT CENTER OF BOUNDS
            Matrix m = new Matrix();
            EntList pSymList = null;
            pList.Clone(out pSymList, m);

            double tol = 0.01;
            Point2D sortStartPoint = new Point2D(sortStartX, sortStartY);
            EntList pSortedEntityListCCW;
            EntList pSortedEntityListCW;
            HashSet<int> layers = new HashSet<int>();
            if (layersIn.Length == 0)
            {
                layers.Add(1);  // default
            }
            else
            {
                for (int i = 0; i < layersIn.Length; i++)
                    layers.Add(layersIn[i]);
            }
            // The sort works on the cloned list and yields a clockwise and a counter-clockwise
            // list; sortOK is only reported back, so the definition is still created when sorting
            // fails.
            sortOK = m_DB.SortEntList(ref pSymList, tol, sortStartPoint, clockwise, ref layers, out pSortedEntityListCCW, out pSortedEntityListCW);
            EntList sortedAndNotSortedList = new EntList();
            // The definition contains clones of the clockwise list followed by clones of the
            // counter-clockwise list, in that order.
            for (int i = 0; i < pSortedEntityListCW.Count; i++)
            {
                Entity cloned = pSortedEntityListCW.Get(i).Clone(m);
                sortedAndNotSortedList.Add(cloned);
            }
            for (int i = 0; i < pSortedEntityListCCW.Count; i++)
            {
                Entity cloned = pSortedEntityListCCW.Get(i).Clone(m);
                sortedAndNotSortedList.Add(cloned);
            }
            m_DB.m_SymDefs.NewDef(Name, new Point2D(p.x, p.y), ref sortedAndNotSortedList);

            Entity pE = new Insert2D();
            pE.ApplyCurrentSettings(ref m_DB);
            ((Insert2D)pE).SetSymbolSettings(m_DB.m_Vars.m_SS);
            ((Insert2D)pE).SetPoint(0, p);
            ((Insert2D)pE).SetName(Name);

            m_DB.InitUndo((int)UndoMgr.UndoId.Erase_Add);
            m_DB.MarkOriginalUndo(ref pList);
            m_DB.AddNewUndo(ref pE);
            return true;
        }
        public void SetLayerLock(long Layer, bool Lock)
        {
            m_DB.m_LayerMgr.SetLocked((int)Layer, Lock);
        }
        public bool GetLayerLock(long Layer)
        {
            return m_DB.m_LayerMgr.GetLocked((int)Layer);
        }
        /// <summary>
        /// The name comes from GetDefName for that index; it stays null if GetDefName provides
        /// none.
        /// </summary>
        public string GetSymbolDefName(long whichDef)
        {
            string Name = null;
            m_DB.m_SymDefs.GetDefName((int)whichDef, out Name);
            return Name;
        }
        public bool RemoveSymbolDef(string Name)
        {
            return m_DB.m_SymDefs.RemoveDef(Name);
        }
        /// <summary>
        /// The base point of the definition list is changed in place. Returns false when no
        /// definition has that name.
        /// </summary>
        public bool SetSymbolDefBasePoint(string symName, double x, double y)
        {
            EntList pList = null;
            if (m_DB.m_SymDefs.GetDef(out pList, symName))
            {
                pList.SetBase(new Point2D(x, y));
                return true;
            }
            return false;
        }
        public bool GetSymbolDefBasePoint(string symName, out double x, out double y)
        {
            EntList pList = null;
            if (m_DB.m_SymDefs.GetDef(out pList, symName))
            {
                Point2D b = pList.GetBase();
                x = b.x;
                y = b.y;
                return true;
            }
            x = y = 0;
            return false;
        }
        /// <summary>
        /// A negative handle reads the current dimension style's text size. For an entity, only a
        /// TEXT entity's own height is returned; other kinds and unknown handles give 0.
        /// </summary>
        public double GetDimTextHeight(long Handle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                return m_DB.m_Vars.m_DS.m_textSize;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    return ((Text2D)pE).GetHeight();
                }
            }
            return 0;
        }
        /// <summary>
        /// A negative handle sets the current dimension text size. For an entity, only TEXT
        /// entities change, with SetModified raised just before the height is set.
        /// </summary>
        public void SetDimTextHeight(long Handle, double dH)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                m_DB.m_Vars.m_DS.m_textSize = dH;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    SetModified();
                    ((Text2D)pE).SetHeight(dH);
                }
            }
        }
        /// <summary>
        /// Reads the current settings and the undo level; it returns true without checking
        /// anything.
        /// </summary>
        public bool GetProperties(out long Color, out long Layer, out long LType, out long Width, out long UndoLevel)
        {
            Layer = m_DB.m_Vars.m_Layer;
            Color = m_DB.m_Vars.m_Color;
            LType = m_DB.m_Vars.m_LType;
            Width = m_DB.m_Vars.m_Width;
            UndoLevel = m_DB.m_UndoMgr.m_UndoLevel;
            return true;
        }
        public void DebugDialog()
        {
            ObjectInfo();
        }
        /// <summary>
        /// Reports the pipeline's world window as its lower-left and upper-right corners.
        /// </summary>
        public bool GetCurrentZoom(out double xLL, out double yLL, out double xUR, out double yUR)
        {
            BRect2D doubleRect = m_DB.m_Pipeline.GetWorldWindow();
            xLL = doubleRect.m_min.x;
            yLL = doubleRect.m_min.y;
            xUR = doubleRect.m_max.x;
            yUR = doubleRect.m_max.y;
            return true;
        }
        /// <summary>
        /// MatchParameters and ApplySettingsToEntity both change one entity from the database's
        /// settings and then raise SetModified; unknown handles are ignored.
        /// </summary>
        public void MatchEntity(long Handle)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                pE.MatchParameters(ref m_DB);
                SetModified();
            }
        }
        public long GetSymbolDefinitionCount()
        {
            return m_DB.m_SymDefs.GetDefCount();
        }
        public void ApplySettingsToEntity(long Handle)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                pE.ApplyCurrentSettings(ref m_DB);
                SetModified();
            }
        }
        /// <summary>
        /// Bounds come from GetBounds; an unknown handle gives false and all four values 0.
        /// </summary>
        public bool GetEntityExtents(long Handle, out double xLL, out double yLL, out double xUR, out double yUR)
        {
            Entity pE = null;
            xLL = yLL = xUR = yUR = 0;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                BRect2D pBounds = pE.GetBounds(ref m_DB);
                xLL = pBounds.m_min.x;
                yLL = pBounds.m_min.y;
                xUR = pBounds.m_max.x;
                yUR = pBounds.m_max.y;
                return true;
            }
            return false;
        }
        /// <summary>
        /// Uses First, so as a side effect the shared cursor moves to the first entity.
        /// </summary>
        public bool IsDrawingEmpty()
        {
            Entity pE = null;
            return !m_DB.First(out pE);
        }
        public long GetSymbolPlacementCount(string Name)
        {
            return DBUtil.GetInsertCount(ref m_DB, Name);
        }
        /// <summary>
        /// As with SetColor, only -1 selects the current line type. Any other value is looked up as
        /// an entity, and on success SetModified is raised.
        /// </summary>
        public void SetLineType(long Handle, long LTIndex)
        {
            Entity pE = null;
            if (Handle == -1)
            {
                m_DB.m_Vars.m_LType = (int)LTIndex;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                pE.SetLType((int)LTIndex);
                SetModified();
            }
        }
        public long GetLineType(long Handle)
        {
            Entity pE = null;
            if (Handle == -1)
            {
                return m_DB.m_Vars.m_LType;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                return pE.GetLType();
            }
            return 0;
        }
        /// <summary>
        /// Same rule as SetLineType: -1 sets the current width, and any other value is treated as
        /// an entity handle.
        /// </summary>
        public void SetLineWidth(long Handle, long WidthIndex)
        {
            Entity pE = null;
            if (Handle == -1)
            {
                m_DB.m_Vars.m_Width = (int)WidthIndex;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                pE.SetWidth((int)WidthIndex);
                SetModified();
            }
        }
        public long GetLineWidth(long Handle)
        {
            Entity pE = null;
            if (Handle == -1)
            {
                return m_DB.m_Vars.m_Width;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                return pE.GetWidth();
            }
            return 0;
        }
        public bool GetConstructionPoint()
        {
            return m_DB.m_Vars.m_ShowConstPoints;
        }
        public void SetConstructionPoint(bool b)
        {
            m_DB.m_Vars.m_ShowConstPoints = b;
        }
        public bool GetHandlePoint()
        {
            return m_DB.m_Vars.m_ShowHandlePoints;
        }
        public void SetHandlePoint(bool b)
        {
            m_DB.m_Vars.m_ShowHandlePoints = b;
        }
        /// <summary>
        /// Negative handles read the current symbol settings. Entities other than INSERT, and
        /// unknown handles, give false with both scales 0.
        /// </summary>
        public bool GetSymScale(long Handle, out double ScaleX, out double ScaleY)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                ScaleX = m_DB.m_Vars.m_SS.m_ScaleX;
                ScaleY = m_DB.m_Vars.m_SS.m_ScaleY;
                return true;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.INSERT)
                {
                    SymbolSettings s = ((Insert2D)pE).GetSymbolSettings();
                    ScaleX = s.m_ScaleX;
                    ScaleY = s.m_ScaleY;
                    return true;
                }
            }
            ScaleX = ScaleY = 0;
            return false;
        }
        /// <summary>
        /// Negative handles set the current symbol angle. Only INSERT entities change, followed by
        /// SetModified.
        /// </summary>
        public bool SetSymAngle(long Handle, double Angle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                m_DB.m_Vars.m_SS.m_Angle = Angle;
                return true;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.INSERT)
                {
                    ((Insert2D)pE).SetAngle(Angle);
                    SetModified();
                    return true;
                }
            }
            return false;
        }
        public double GetSymAngle(long Handle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                return m_DB.m_Vars.m_SS.m_Angle;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.INSERT)
                {
                    return ((Insert2D)pE).GetSymbolSettings().m_Angle;
                }
            }
            return 0;
        }
        /// <summary>
        /// The index and value are narrowed to int. Unknown handles read 0, and writes to them
        /// return false.
        /// </summary>
        public long GetXData(long Handle, long Index)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                return (long)pE.GetXData((int)Index);
            }
            return 0;
        }
        public bool SetXData(long Handle, long Index, long xData)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                pE.SetXData((int)Index, (int)xData);
                SetModified();
                return true;
            }
            return false;
        }
        /// <summary>
        /// Negative handles change the current text style height. Only TEXT entities change,
        /// followed by SetModified; other kinds are ignored silently.
        /// </summary>
        public void SetTextHeight(long Handle, double dHt)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                m_DB.m_Vars.m_TS.m_Height = dHt;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    ((Text2D)pE).SetHeight(dHt);
                    SetModified();
                }
            }
        }
        public double GetTextHeight(long Handle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                return m_DB.m_Vars.m_TS.m_Height;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    return ((Text2D)pE).GetHeight();
                }
            }
            return 0;
        }
        public bool TruncFrom(long Handle)
        {
            m_DB.TruncFrom((int)Handle);
            return true;
        }
        /// <summary>
        /// The two section calls switch the database's m_EntitySection flag. SetDefSection clears
        /// the flag and records the definition name, and SetEntitySection sets the flag again.
        /// </summary>
        public bool SetDefSection(string SymName)
        {
            m_DB.m_EntitySection = false;
            m_DB.m_DefSectionName = SymName;
            return true;
        }
        public bool SetEntitySection()
        {
            m_DB.m_EntitySection = true;
            return true;
        }
        /// <summary>
        /// Definition names are read by a first/next walk held in the database; each call returns
        /// the name that call produced.
        /// </summary>
        public string GetFirstSymbolDefName()
        {
            string Name = "";
            m_DB.FirstDefName(out Name);
            return Name;
        }
        public string GetNextSymbolDefName()
        {
            string Name = "";
            m_DB.NextDefName(out Name);
            return Name;
        }
        public void EraseRubber()
        {
            Refresh();
        }
        public long GetCurrentToolId()
        {
            return (long)m_DB.m_ToolMgr.GetToolID();
        }
        /// <summary>
        /// Returns the active tool's state, or 0 when no tool is active.
        /// </summary>
        public long GetCurrentToolState()
        {
            Tool pT;
            if (m_DB.m_ToolMgr.GetTool(out pT))
                return (long)pT.m_State;
            return 0;
        }
        public void AbortTool()
        {
            m_DB.m_ToolMgr.AbortTool(ref m_DB);
        }
        /// <summary>
        /// Makes the same AbortTool call as AbortTool.
        /// </summary>
        public void AbortNestedTool()
        {
            m_DB.m_ToolMgr.AbortTool(ref m_DB);
        }
        public bool IsNestedTool()
        {
            Tool pT;
            if (m_DB.m_ToolMgr.GetTool(out pT))
                return pT.IsNested();
            return false;
        }
        public double GetFilletRadius()
        {
            return m_DB.m_Vars.m_FilletRadius;
        }
        public void SetFilletRadius(double filletRad)
        {
            m_DB.m_Vars.m_FilletRadius = filletRad;
        }
        public double GetChamferDist1()
        {
            return m_DB.m_Vars.m_ChamferDist1;
        }
        public void SetChamferDist1(double chamferDist1)
        {
            m_DB.m_Vars.m_ChamferDist1 = chamferDist1;
        }
        public double GetChamferDist2()
        {
            return m_DB.m_Vars.m_ChamferDist2;
        }
        public void SetChamferDist2(double chamferDist2)
        {
            m_DB.m_Vars.m_ChamferDist2 = chamferDist2;
        }

        /// <summary>
        /// Erases the whole selection as one Erase undo step, so Undo can reverse it. Returns
        /// false, with nothing recorded, when the selection is empty.
        /// </summary>
        public bool EraseSelected()
        {
            EntList pList = null;
            m_DB.m_SelMgr.GetSelectedList(ref m_DB, out pList);
            if (pList.Count == 0)
                return false;
            m_DB.m_UndoMgr.InitUndo((int)UndoMgr.UndoId.Erase, ref m_DB);
            m_DB.m_UndoMgr.MarkOriginalUndo(ref pList, true); // Erase.
            Refresh();
            return true;
        }
        /// <summary>
        /// The undo buffer is cleared right after the purge, so the undo history does not span it.
        /// </summary>
        public bool PurgeErased()
        {
            m_DB.PurgeErased();
            ClearUndoBuffer();
            return true;
        }
        public bool GetLayerDisplay(long Index)
        {
            return m_DB.m_LayerMgr.GetLayerState((int)Index);
        }
        /// <summary>
        /// Negative handles set the current symbol scales. For a placement, X and Y are set
        /// separately and SetModified is raised.
        /// </summary>
        public bool SetSymScale(long Handle, double scaleX, double scaleY)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                m_DB.m_Vars.m_SS.m_ScaleX = scaleX;
                m_DB.m_Vars.m_SS.m_ScaleY = scaleY;
                return true;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.INSERT)
                {
                    Insert2D pI = (Insert2D)pE;
                    pI.SetScaleX(scaleX);
                    pI.SetScaleY(scaleY);
                    SetModified();
                    return true;
                }
            }
            return false;
        }
        public double ToRadians(double d)
        {
            return Util.ToRad(d);
        }
        public double ToDegrees(double d)
        {
            return Util.ToDeg(d);
        }
        public void ZoomSelectedTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolZoomZelected");
            Refresh();
        }
        /// <summary>
        /// A null or empty font name becomes "Arial" before it is stored or applied.
        /// </summary>
        public void SetTextFont(long Handle, string Name)
        {
            if (Name == null)
                Name = "Arial";
            else if (Name == "")
                Name = "Arial";
            Entity pE = null;
            if (Handle < 0)
            {
                m_DB.m_Vars.m_TS.m_Font = Name;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    ((Text2D)pE).SetFont(Name);
                    SetModified();
                }
            }
        }
        /// <summary>
        /// The text getters below read the current text style for negative handles. They give "" or
        /// 0 for unknown handles and for entities other than TEXT.
        /// </summary>
        public string GetTextFont(long Handle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                return m_DB.m_Vars.m_TS.m_Font;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    return ((Text2D)pE).GetFont();
                }
            }
            return "";
        }
        public double GetTextAngle(long Handle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                return m_DB.m_Vars.m_TS.m_Angle;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    return ((Text2D)pE).GetAngle();
                }
            }
            return 0;
        }
        public void SetTextAngle(long Handle, double Angle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                m_DB.m_Vars.m_TS.m_Angle = Angle;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    ((Text2D)pE).SetAngle(Angle);
                    SetModified();
                }
            }
        }
        /// <summary>
        /// There is no current-setting branch here: a negative handle is looked up as an entity
        /// like any other.
        /// </summary>
        public string GetTextString(long Handle)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    return ((Text2D)pE).GetText();
                }
            }
            return "";
        }
        public void SetTextString(long Handle, string Text)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    ((Text2D)pE).SetText(Text);
                    SetModified();
                }
            }
        }
        public string GetSymbolName(long Handle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                return m_DB.m_Vars.m_SS.m_Name;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.INSERT)
                {
                    return ((Insert2D)pE).GetSymbolSettings().m_Name;
                }
            }
            return "";
        }
        public void SetSymbolName(long Handle, string Name)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                m_DB.m_Vars.m_SS.m_Name = Name;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.INSERT)
                {
                    ((Insert2D)pE).GetSymbolSettings().m_Name = Name;
                    SetModified();
                }
            }
        }
        /// <summary>
        /// Only LINDIM entities carry an overwrite string; negative handles read the current
        /// dimension style.
        /// </summary>
        public string GetDimOverwriteString(long Handle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                return m_DB.m_Vars.m_DS.m_Overwrite;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.LINDIM)
                {
                    return ((LinDim2D)pE).m_D.m_Overwrite;
                }
            }
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return "";
        }
        public void SetDimOverwriteString(long Handle, string sIn)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                m_DB.m_Vars.m_DS.m_Overwrite = sIn;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.LINDIM)
                {
                    ((LinDim2D)pE).m_D.m_Overwrite = sIn;
                    SetModified();
                }
            }
        }
        /// <summary>
        /// Negative handles use the current dimension style; otherwise only LINDIM entities are
        /// read or changed.
        /// </summary>
        public bool GetShowDimUnits(long Handle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                return m_DB.m_Vars.m_DS.m_showDimUnits;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.LINDIM)
                {
                    return ((LinDim2D)pE).m_D.m_showDimUnits;
                }
            }
            return false;
        }
        public void SetShowDimUnits(long Handle, bool b)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                m_DB.m_Vars.m_DS.m_showDimUnits = b;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.LINDIM)
                {
                    ((LinDim2D)pE).m_D.m_showDimUnits = b;
                    SetModified();
                }
            }
        }
        /// <summary>
        /// Preview mode makes OnMouseDown and OnMouseUp ignore the right button.
        /// </summary>
        public void SetPreviewMode(bool PreviewMode)
        {
            m_DB.m_Sys.m_PreviewMode = PreviewMode;
        }
        public bool GetPreviewMode()
        {
            return m_DB.m_Sys.m_PreviewMode;
        }
        /// <summary>
        /// Negative handles give the current layer, and unknown handles give 0; GetLayer below is
        /// the same call.
        /// </summary>
        public long GetLayerIndex(long Handle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                return m_DB.m_Vars.m_Layer;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                return pE.GetLayer();
            }
            return 0;
        }
        public long GetLayer(long Handle)
        {
            return GetLayerIndex(Handle);
        }
        /// <summary>
        /// An unknown handle gives false with a length of 0.
        /// </summary>
        public bool EntityLength(long Handle, out double returnLength)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                returnLength = pE.GetLength();
                return true;
            }
            returnLength = 0;
            return false;
        }
        /// <summary>
        /// SaveDatabase stores the database in the undo manager's buffer, and RestoreDatabase reads
        /// it back from there.
        /// </summary>
        public void SaveDatabase()
        {
            m_DB.m_UndoMgr.SaveDatabaseToUndoBuffer(ref m_DB);
        }
        public void RestoreDatabase()
        {
            m_DB.m_UndoMgr.RestoreDatabaseFromUndoBuffer(ref m_DB);
        }
        public void ClearUndoBuffer()
        {
            m_DB.m_UndoMgr.ClearUndoBuffer(ref m_DB);
        }
        /// <summary>
        /// Returns the running executable's last write time, formatted by DateTime.ToString for the
        /// current culture.
        /// </summary>
        public string GetDateOfBuild()
        {
            string str;
            DateTime dt;
            dt = File.GetLastWriteTime(Application.ExecutablePath);
            str = dt.ToString();
            return str;
        }
        /// <summary>
        /// Uses a negative-handle test, so any negative value sets the current colour, whereas
        /// SetColor reacts only to -1. Components are stored as given after narrowing to int, with
        /// no clamping to 0 to 255.
        /// </summary>
        public void SetColorRGB(long Handle, long r, long g, long b)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                m_DB.m_Vars.m_UseRGB = true;
                m_DB.m_Vars.m_Red = (int)r;
                m_DB.m_Vars.m_Green = (int)g;
                m_DB.m_Vars.m_Blue = (int)b;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                pE.SetUseRGB(true);
                pE.SetRGB((int)r, (int)g, (int)b);
                SetModified();
            }
        }
        /// <summary>
        /// All three outputs start at 0 and stay there for an unknown handle.
        /// </summary>
        public void GetColorRGB(long Handle, out long r, out long g, out long b)
        {
            r = g = b = 0;
            Entity pE = null;
            if (Handle < 0)
            {
                r = m_DB.m_Vars.m_Red;
                g = m_DB.m_Vars.m_Green;
                b = m_DB.m_Vars.m_Blue;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                int red = 0;
                int green = 0;
                int blue = 0;
                pE.GetRGB(out red, out green, out blue);
                r = red;
                g = green;
                b = blue;
            }
        }
        /// <summary>
        /// The Int16 code is stored as a char, so 76 and 'L' are the same value.
        /// </summary>
        public void SetTextJustification(long Handle, Int16 just)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                m_DB.m_Vars.m_TS.m_Just = (char)just;
                return;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    ((Text2D)pE).SetJust((char)just);
                    SetModified();
                }
            }
        }
        /// <summary>
        /// Returns 'L', which is 76, for unknown handles and for entities other than TEXT.
        /// </summary>
        public Int16 GetTextJustification(long Handle)
        {
            Entity pE = null;
            if (Handle < 0)
            {
                return (Int16)m_DB.m_Vars.m_TS.m_Just;
            }
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                if (pE.GetKind() == (int)Entity.Kind.TEXT)
                {
                    return (Int16)((Text2D)pE).GetJust();
                }
            }
            return (Int16)'L';
        }
        public void SetBlockTwoLetterCommands(bool OnOff)
        {
            m_DB.m_Sys.m_BlockTwoLetterCommands = OnOff;
        }
        public bool GetBlockTwoLetterCommands()
        {
            return m_DB.m_Sys.m_BlockTwoLetterCommands;
        }
        /// <summary>
        /// Per-entity flag; unknown handles read false and are ignored when writing.
        /// </summary>
        public bool GetDoNotExplode(long Handle)
        {
            bool bRet = false;
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                bRet = pE.GetDoNotExplode();
            }
            return bRet;
        }
        public void SetDoNotExplode(long Handle, bool b)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                pE.SetDoNotExplode(b);
            }
        }
        public void SetForceExplode(bool Flag)
        {
            m_DB.m_Sys.m_ForceExplode = Flag;
        }
        public bool GetForceExplode()
        {
            return m_DB.m_Sys.m_ForceExplode;
        }
        /// <summary>
        /// A definition's flag is read from its first entity only, and SetDoNotExplodeDef writes it
        /// there. An empty or unknown definition gives false.
        /// </summary>
        public bool GetDoNotExplodeDef(string DefName)
        {
            bool bRet = false;
            EntList pList = null;
            if (m_DB.m_SymDefs.Find(out pList, DefName))
            {
                Entity pE = null;
                if (pList.Count >= 1)
                {
                    pE = pList[0];
                    bRet = pE.GetDoNotExplode();
                }
            }
            return bRet;
        }
        public bool SetDoNotExplodeDef(string DefName, bool Flag)
        {
            EntList pList = null;
            if (m_DB.m_SymDefs.Find(out pList, DefName))
            {
                Entity pE = null;
                if (pList.Count >= 1)
                {
                    pE = pList[0];
                    pE.SetDoNotExplode(Flag);
                    return true;
                }
            }
            return false;
        }

        public bool FoundSymbolName(string SymbolName)
        {
            if (m_DB.m_SymDefs.HasDef(SymbolName))
                return true;
            return false;
        }
        /// <summary>
        /// Returns the first installed GDI+ encoder whose MIME type matches exactly, or null when
        /// none does.
        /// </summary>
        private static Imaging.ImageCodecInfo GetEncoderInfo(String mimeType)
        {
            Imaging.ImageCodecInfo[] encoders = Imaging.ImageCodecInfo.GetImageEncoders();
            foreach (Imaging.ImageCodecInfo encoder in encoders)
                if (encoder.MimeType == mimeType)
                    return encoder;
            return null;
        }
        public bool SaveBitmap(string Filename, out long w, out long h)
        {
            w = h = 0;
            try
            {
                // Relative names are resolved against the current directory first, so the
                // directory check and the later writes use an absolute path.
                Filename = Path.GetFullPath(Filename);
                string path = Path.GetDirectoryName(Filename);
                if (!Directory.Exists(path))
                {
                    MessageBox.Show(string.Concat(path, " does not exist"), "");
                    return false;
                }

                // An existing file is deleted first. If that fails, a message is shown and saving
                // is still attempted; an exception from the save then lands in the outer catch.
                if (File.Exists(Filename))
                {
                    try
                    {
                        File.Delete(Filename);
                    }
                    catch
                    {
                        MessageBox.Show(string.Format("{0} exists and it cannot be overwritten - it is being used by another process.", Filename));
                    }
                }
                // The image has the control's current size, is cleared to white and has the
                // database drawn into it through DBDraw.Draw.
                Bitmap bitmap = new Bitmap(this.Width, this.Height);
                Graphics dc = Graphics.FromImage(bitmap);
                dc.Clear(Color.White);
                DBDraw.Draw(ref m_DB, ref dc);
                string ext = Path.GetExtension(Filename).ToLower();
                if (ext == ".tif")
                    bitmap.Save(Filename, Imaging.ImageFormat.Tiff);
                else if (ext == ".bmp")
                    bitmap.Save(Filename, Imaging.ImageFormat.Bmp);
                else if (ext == ".gif")
                    bitmap.Save(Filename, Imaging.ImageFormat.Gif);
                else if (ext == ".png")
                    bitmap.Save(Filename, Imaging.ImageFormat.Png);
                else if (ext == ".jpg")
                {
                    // Only the JPEG branch reports the size; for the other formats w and h stay 0.
                    w = this.Width;
                    h = this.Height;

                    Imaging.ImageCodecInfo jpgEncoder = GetEncoderInfo("image/jpeg");
                    Imaging.Encoder myEncoder = Imaging.Encoder.Quality;
                    Imaging.EncoderParameters myEncoderParameters = new Imaging.EncoderParameters(1);
                    // The JPEG quality parameter is set to 100, the top of the encoder's quality
                    // scale.
                    Imaging.EncoderParameter myEncoderParameter = new Imaging.EncoderParameter(myEncoder, 100L);
                    myEncoderParameters.Param[0] = myEncoderParameter;
                    bitmap.Save(Filename, jpgEncoder, myEncoderParameters);
                }
                // only the formats above are written
                return File.Exists(Filename);
            }
            catch
            {
                MessageBox.Show(string.Format("Could not write: {0}.", Filename));
                return false;
            }
        }
        public void UserTool(long clickCount)
        {
            m_DB.m_ToolMgr.InvokeUserTool(ref m_DB, (int)clickCount);
        }
        public bool BeginOperation()
        {
            return true;
        }
        public bool EndOperation()
        {
            return true;
        }
        public bool AbortOperation()
        {
            return true;
        }
        public void CurveTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolCurve");
        }
        /// <summary>
        /// Returns the selected entities' handles as boxed ints in the order the sort produced,
        /// together with their count.
        /// </summary>
        public ArrayList SortSelected(out long sortedEntityCount)
        {
            sortedEntityCount = 0;
            ArrayList L = new ArrayList();
            EntList selList;
            EntList selListCopy = new EntList();
            if (m_DB.m_SelMgr.GetSelectedList(ref m_DB, out selList))
            {
                int size = selList.GetCount();
                for (int i = 0; i < size; i++)
                {
                    // Clones keep the original handles, so the sorted order can be mapped back to
                    // entities in the drawing; the copies are cleared before returning.
                    Entity e = selList[i].Clone();
                    int handle = selList[i].GetHandle();
                    e.SetHandle(handle);
                    selListCopy.Add(e);
                }
            }
            List<int> sortedHandlesList = new List<int>();
            // Tolerance passed to GeomUtils for matching entities during the sort.
            double sortToleranceInches = 0.001;
            bool sortOK = GeomUtils.FindStartPointAndSortEntities(ref selListCopy, ref sortedHandlesList, sortToleranceInches);
            // Handles are returned only when the sort succeeds and GeomUtils puts exactly one
            // entry into sortedHandlesList. Otherwise the list is empty and the count is 0.
            if (sortOK && sortedHandlesList.Count == 1)
            {
                sortedEntityCount = selListCopy.Count;
                for (int i = 0; i < sortedEntityCount; i++)
                {
                    int h = selListCopy[i].GetHandle();
                    L.Add(h);
                }
            }
            selListCopy.Clear();
            return L;
        }
        /// <summary>
        /// Changing this display flag marks the drawing modified.
        /// </summary>
        public void SetLayerDisplayInSymDefs(bool b)
        {
            m_DB.m_LayerDisplayInSymDefs = b;
            SetModified();
        }
        public bool GetLayerDisplayInSymDefs()
        {
            return m_DB.m_LayerDisplayInSymDefs;
        }
        public bool LoadDXF(string Filename)
        {
            return LoadFile(Filename);
        }
        public void MergeDXF(string fileName)
        {
            LoadFile(fileName);
        }
        /// <summary>
        /// LAS and .dxf files are merged, placed at the given point. Other files are ignored.
        /// </summary>
        public void MergeDXFWithPoint(string fileName, double x, double y)
        {
            Point2D P = new Point2D(x, y);
            if (Path.GetExtension(fileName).ToLower() == ".las" || Path.GetExtension(fileName).ToLower() == ".dxf" || LASFormat.IsLAS(fileName))
            {
                LASFormat.LoadLASWithPoint(ref m_DB, fileName, P);
            }
        }
        /// <summary>
        /// Passes the buffer distance straight to GeomUtils.NonOverlapSymbols; nothing is repainted
        /// here.
        /// </summary>
        public void NonOverlapSymbols(double bufferSpace)
        {
            GeomUtils.NonOverlapSymbols(ref m_DB, bufferSpace);
        }
        public void LinDimTool()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolLinDim");
        }
        /// <summary>
        /// SaveDXF writes through the R11 writer and SaveDxfR2000 through the R2000 writer, each to
        /// the exact name given.
        /// </summary>
        public bool SaveDXF(string Filename)
        {
            DXFWriteR11 dxf = new DXFWriteR11();
            return dxf.SaveDXF(ref m_DB, Filename);
        }
        public bool SaveDxfR2000(string Filename)
        {
            DXFWriteR2000 dxf = new DXFWriteR2000();
            return dxf.SaveDXF(ref m_DB, Filename);
        }
        /// <summary>
        /// A .las name is saved directly. A .dxf name is written twice, in R11 and R2000 form, with
        /// a suffix added before the extension: part.dxf becomes part-r11.dxf and part-r2000.dxf,
        /// and part.dxf itself is not written. Any other extension writes nothing.
        /// </summary>
        public void SaveDrawing()
        {
            SaveFileDialog dialog = new SaveFileDialog();
            dialog.InitialDirectory = @"c:\DXF\";
            dialog.Filter = "LAS Files|*.las|DXF Files|*.dxf";
            if (dialog.ShowDialog() == DialogResult.OK)
            {
                string ext = Path.GetExtension(dialog.FileName).ToLower();
                if (ext == ".las")
                {
                    LASFormat.SaveLAS(ref m_DB, dialog.FileName);
                }
                else if (ext == ".dxf")
                {
                    string fn = dialog.FileName;
                    string pathIn = Path.GetDirectoryName(fn);
                    string filenameBase = Path.GetFileNameWithoutExtension(fn);
                    string extIn = Path.GetExtension(fn);
                    string outputFileNameR11 = Path.Combine(pathIn, filenameBase + "-r11" + extIn);
                    string outputFileNameR2000 = Path.Combine(pathIn, filenameBase + "-r2000" + extIn);

                    DXFWriteR11 dxf = new DXFWriteR11();
                    dxf.SaveDXF(ref m_DB, outputFileNameR11);

                    DXFWriteR2000 dxf2000 = new DXFWriteR2000();
                    dxf2000.SaveDXF(ref m_DB, outputFileNameR2000);
                }
            }
        }
        /// <summary>
        /// The explicit overload sets the offset colour, layer, line type, line width and distance
        /// before starting the tool.
        /// </summary>
        public void FixedDistOffsetTool(double offsetDistance, System.Drawing.Color color, int layer, int linetype, int linewidth)
        {
            m_DB.m_Vars.m_OffsetColor = color;
            m_DB.m_Vars.m_OffsetLayer = layer;
            m_DB.m_Vars.m_OffsetLineType = linetype;
            m_DB.m_Vars.m_OffsetLineWidth = linewidth;
            m_DB.m_Vars.m_FixedOffsetDist = offsetDistance;
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolFixedDistOffset");
        }
        /// <summary>
        /// This overload copies the current settings into the offset settings. The colour comes
        /// from the pen manager's colour for the current index and is replaced by the current RGB
        /// when m_UseRGB is set.
        /// </summary>
        public void FixedDistOffsetTool(double offsetDistance)
        {
            m_DB.m_Vars.m_OffsetColor = m_DB.m_PenMgr.GetColor(m_DB.m_Vars.m_Color);
            if (m_DB.m_Vars.m_UseRGB == true)
                m_DB.m_Vars.m_OffsetColor = System.Drawing.Color.FromArgb(m_DB.m_Vars.m_Red, m_DB.m_Vars.m_Green, m_DB.m_Vars.m_Blue);
            m_DB.m_Vars.m_OffsetLayer = m_DB.m_Vars.m_Layer;
            m_DB.m_Vars.m_OffsetLineType = m_DB.m_Vars.m_LType;
            m_DB.m_Vars.m_OffsetLineWidth = m_DB.m_Vars.m_Width;
            m_DB.m_Vars.m_FixedOffsetDist = offsetDistance;
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolFixedDistOffset");
        }
        /// <summary>
        /// The entity fill flag is per entity, while SetFillDisplay switches the database-wide
        /// m_fillDisplay flag.
        /// </summary>
        public void SetEntityFillFlag(long Handle, bool b)
        {
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                pE.SetEntityFillFlag(b);
                SetModified();
            }
        }
        public bool GetEntityFillFlag(long Handle)
        {
            bool bRet = false;
            Entity pE = null;
            if (m_DB.GetEntityByHandle(out pE, (int)Handle))
            {
                bRet = pE.GetEntityFillFlag();
            }

            return bRet;
        }
        public void SetFillDisplay(bool b)
        {
            m_DB.m_fillDisplay = b;
        }
        public bool GetFillDisplay()
        {
            return m_DB.m_fillDisplay;
        }
        public void SetBitmapPixelsPerInch(double pixelsPerInch)
        {
            m_DB.m_Sys.m_BitmapPixelsPerInch = pixelsPerInch;
        }
        public double GetBitmapPixelsPerInch()
        {
            return m_DB.m_Sys.m_BitmapPixelsPerInch;
        }
        /// <summary>
        /// Only .bmp, .jpg and .png are accepted, judged by extension in any letter case. Other
        /// formats, or a folder that does not exist, show a message instead. A successful add is
        /// followed by a zoom to the whole drawing. True is returned in every case.
        /// </summary>
        public bool AddBitmapEntity(string Filename, double x, double y)
        {
            string path = Path.GetDirectoryName(Filename);
            if (!Directory.Exists(path))
            {
                MessageBox.Show(string.Concat(path, " does not exist."), "");
            }
            else
            {
                string ext2 = Path.GetExtension(Filename).ToLower();
                if ((ext2 == ".bmp" || ext2 == ".jpg" || ext2 == ".png"))
                {
                    Point2D P = new Point2D(x, y);
                    Bitmap2D pE = new Bitmap2D();
                    pE.SetPoint(0, P);
                    pE.SetFilename(Filename);
                    pE.ApplyCurrentSettings(ref m_DB);
                    Entity ent = pE;
                    m_DB.Add(ref ent);
                    ZoomAllTool();
                }
                else
                {
                    MessageBox.Show(string.Format("{0} image format not supported.", ext2));
                }
            }
            return true;
        }
        /// <summary>
        /// Places the image at (10,10).
        /// </summary>
        public bool AddBitmapEntity(string Filename)
        {
            return AddBitmapEntity(Filename, 10.0, 10.0);
        }
        /// <summary>
        /// A point given in code is adjusted for the current entry mode and then fed to the active
        /// tool as a left click.
        /// </summary>
        public void SetXYPoint(double x, double y)
        {
            ToolMgr tmgr = m_DB.m_ToolMgr;
            Point2D P = tmgr.EntryModeAdjustPoint(new Point2D(x, y), ref m_DB);
            tmgr.OnLButtonDown(P, ref m_DB);
        }
        public bool RenameSymbolDef(string szOld, string szNew)
        {
            return m_DB.RenameSymbolDef(szOld, szNew);
        }
        public double GetArea(long Handle)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED GetArea");
            return 0;
        }
        public void OffsetIntersectTool()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED OffsetIntersectTool");
        }
        public bool AddCurve()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED AddCurve");
            return false;
        }
        public void SnapEndPointTool()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED SnapEndPointTool");
        }
        public long GeneratePointsFromEntity(long Handle, out double ax, out double ay, double step, long maxPoints)
        {
            ax = ay = 0;
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED GeneratePointsFromEntity");
            return 0;
        }
        public void SnapPerpendicularTool()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED SnapPerpendicularTool");
        }
        public void FileMergeTool()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED FileMergeTool");
        }
        public bool OffsetIntersect(long Handle1, long Handle2, double offsetDistance, double pickx, double picky)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED OffsetIntersect");
            return false;
        }
        public bool OffsetEntity(long Handle, double OffsetDistance, double pickx, double picky)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED OffsetEntity");
            return false;
        }
        public void OffsetTool()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED OffsetTool");
        }
        public void LoadDrawingDefs()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED LoadDrawingDefs");
        }
        public void BitmapTool()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED BitmapTool");
        }
        public bool UnJink(long handle1, long handle2, out double newX, out double newY)
        {
            newX = newY = 0;
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED UnJink");
            return false;
        }
        public bool SetTangent(long Handle0, long Handle1)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED SetTangent");
            return false;
        }
        public bool CreateSymDefFromPlacement(long symPlacementHandle, string newDefName)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED CreateSymDefFromPlacement");
            return false;
        }
        /// <summary>
        /// Passes the distance to the tool manager's direct-distance handling.
        /// </summary>
        public void SetDirectDistancePoint(double dDist)
        {
            m_DB.m_ToolMgr.DoDirectDistance(dDist, ref m_DB);
        }
        public bool SaveLAS(string Filename)
        {
            return LASFormat.SaveLAS(ref m_DB, Filename);
        }
        public long GetHardDriveID()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED GetPreviewMode");
            return 0;
        }
        public bool AddLinDim(double x0, double y0, double x1, double y1, double DistToDimLine, string DimString)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED AddLinDim");
            return false;
        }
        public bool ScaleDefinition(string DefName, double Scale)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED ScaleDefinition");
            return false;
        }
        /// <summary>
        /// Tries the names "1", "2", "3" and so on, returning the first one that is not defined:
        /// with "1" and "2" taken, it returns "3".
        /// </summary>
        public string GetNewUniqueSymbolName()
        {
            int uniqueIndex = 1;
            string uniqueName = string.Empty;
            bool notUniqueName = true;
            while (notUniqueName)
            {
                uniqueName = (uniqueIndex++).ToString();
                notUniqueName = m_DB.m_SymDefs.HasDef(uniqueName);
            }
            return uniqueName;
        }
        public void SetDefFillFlag(string DefName, bool Flag)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED SetDefFillFlag");
        }
        public bool GetDefFillFlag(string DefName)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED GetDefFillFlag");
            return false;
        }
        public bool GetGrainlineDetection()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void SetGrainlineDetection(bool EnableDetection)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool GetPieceSystemTextASTM(string SymbolDefName, out string PieceName, out string Quantity, out double Rotation, out string Flip, out long Tilt, out string Fold)
        {
            PieceName = "";
            Quantity = "";
            Rotation = 0;
            Flip = "";
            Tilt = 0;
            Fold = "";
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool SetPieceSystemTextASTM(string SymbolDefName, string PieceName, string Quantity, double Rotation, string Flip, long Tilt, string Fold)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool LoadDxfASTM(string FileName, out string StyleName, out string CreationDate, out string CreationTime, out string Author, out string SampleSize, out string GradeRuleTable, out string Metric, out string StandardVersion, out double CurveTolerance)
        {
            StyleName = "";
            CreationDate = "";
            CreationTime = "";
            Author = "";
            SampleSize = "";
            GradeRuleTable = "";
            Metric = "";
            StandardVersion = "";
            CurveTolerance = 0;
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool SaveDxfASTM(string Filename, string StyleName, string CreationDate, string CreationTime, string Author, string SampleSize, string GradeRuleTable, string Metric, string StandardVersion, double CurveTolerance, bool Graded)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool IsDxfASTM(string FileName)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool SaveDWG(string fileName)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool LoadDWG(string fileName)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool LoadVCD(string FileName)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool LoadVCS(string fileName)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void DebugBreak()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool IsKnitSymmetrical(long Handle, out long NonSymmetricalCellCount)
        {
            NonSymmetricalCellCount = 0;
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool GetKnitReportData(long Handle, long Row, out long StitchCount, out long BL, out long BR)
        {
            StitchCount = 0;
            BL = 0;
            BR = 0;
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public long GetKnitSymbolNameCount(long Handle)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public string GetKnitSymbolName(long Handle, long Index)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return "";
        }
        public bool KnitHasCenterBreak(long Handle, out long Row)
        {
            Row = 0;
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void SetFabricPatternDisplay(bool b)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool GetFabricPatternDisplay()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void SetFabricPattern(long Layer, string ImageFilename)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void ClearFabricPattern(long Layer)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetKnitDisplay(bool Value)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool GetKnitDisplay()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void KnitInquireTool()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public long GetStitchRowCount(long Handle)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public long GetStitchColCount(long Handle, long WhichRow)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public void ClearKnitRepeatingPattern()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool GetStitch(long Handle, long Row, long Col, out bool IsOn, out bool IsSel, out long StitchKind, out long r, out long g, out long b, out string Filename)
        {
            IsOn = false;
            IsSel = false;
            StitchKind = 0;
            r = 0;
            g = 0;
            b = 0;
            Filename = "";
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool SetStitch(long Handle, long Row, long Col, bool IsSel, long StitchKind, long r, long g, long b, string Filename)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void AddToKnitRepeatingPattern(long StitchKind, long r, long g, long b, string StitchImageFilename)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public long CreateKnitEntityFromSelected()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public bool SetKnitSection(long KnitHandle)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void GetKnitGauge(long Handle, out double GaugeX, out double GaugeY)
        {
            GaugeX = GaugeY = 0;
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetKnitGauge(long Handle, double GaugeX, double GaugeY)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SelectKnitStitchesLikeThese(long Handle)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetStitchText(long Handle, long Row, long Col, string Text)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public string GetStitchText(long Handle, long Row, long Col)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return "";
        }
        public string GetStitchImagePath()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return "";
        }
        public void SetStitchImagePath(string Path)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void KnitCircleSelectTool()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetStitchTextColor(long Handle, long Row, long Col, long r, long g, long b)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void GetStitchTextColor(long Handle, long Row, long Col, out long r, out long g, out long b)
        {
            r = b = g = 0;
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void AddGuideLine(double StartX, double StartY, double EndX, double EndY)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void DeleteGuideLineTool()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void BumpTool()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool BumpSelected(double RefX, double RefY, double OffX, double OffY)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void BumpLeft()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void BumpRight()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void BumpUp()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void BumpDown()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool GetMarkerMode()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void SetMarkerMode(bool bMarker)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool AddToPieceGroup(long PieceGroupHandle, string Name, string Desc, long Count)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public long NewPieceGroup(string Name)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public long FindPieceGroup(string Name)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public void DeletePieceBin()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public long OnPlacePiece(int wParam, long lParam)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public long OnAutoPlacePiece(int wParam, long lParam)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public long GetPieceGroupCount()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public string GetPieceGroupName(long PieceGroup)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return "";
        }
        public string GetPieceName(long PieceGroupHandle, long PieceIndex)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return "";
        }
        public string GetPieceLabel(long PieceGroupHandle, long PieceIndex)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return "";
        }
        public long GetPieceLabelCount(long PieceGroupHandle, long PieceIndex)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public long GetPieceCount(long PieceGroup)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public void FitToFrame(long hWndFrame, long LeftMargin, long TopMargin, long RightMargin, long BottomMargin)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void CleanDrawing(double GapTol)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public double GetCurrentMarkerLength()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public void SetBumpGap(double BumpGap)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool GroupSelected()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void SetTopFoldLine(bool bShow)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetBottomFoldLine(bool bShow)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetTopSelvage(double dDist)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetBottomSelvage(double dDist)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetMarkerRect(double dMatWidth, double dLengthGoal)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void AutomaticallyAddPieces()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetHatchInterferingPieces(bool b)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool GetHatchInterferingPieces()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool GetDisplayPieceBoundary()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void SetDisplayPieceBoundary(bool b)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool GetDontTouchMeMode()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void SetDontTouchMeMode(bool DontTouch)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public long GetPieceDefCount()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public string GetPieceDefName(long i)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return "";
        }
        public void SetVertPlaidLine(double Offset, double RepeatDist, long Color)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetHorzPlaidLine(double Offset, double RepeatDist, long Color)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void ClearAllPlaidLines()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetShowPlaidLines(bool Show)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool GetShowPlaidLines()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void SetBumpToSelvege(bool Bump)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool GetBumpToSelvege()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        /// <summary>
        /// The print setters from here on only stage values in fields; PrintFiles passes them to
        /// the print dialog, and ResetPrintSettings restores most of them afterwards.
        /// </summary>
        public void SetPrintHelpFile(string Filename)
        {
            m_PrintHelpFilename = Filename;
        }
        public void SetPrintSetup(bool bLaunchIt)
        {
            m_LaunchPrintSetup = bLaunchIt;
        }
        public bool GetPrintSetup()
        {
            return m_LaunchPrintSetup;
        }
        public void SetPrintAllToBlack(bool AllBlack)
        {
            m_AllToBlack = AllBlack;
        }
        public void EnableTileSelect(bool Enable)
        {
            m_EnableTileSelect = Enable;
        }
        public void EnablePieceSelect(bool Enable)
        {
            m_EnablePieceSelect = Enable;
        }
        public void EnablePrintScale(bool Enable)
        {
            m_EnablePrintScale = Enable;
        }
        public void SetPrintLineWidth(long LineWidth)
        {
            m_PrintLineWidth = (int)LineWidth;
        }
        public void SetPrintPageDelay(long SecondDelay)
        {
            m_PrinterPageDelay = (int)SecondDelay;
        }
        /// <summary>
        /// An empty text is replaced by a fixed default notice; a null text stays null.
        /// </summary>
        public void SetCopyrightNotice(bool Show, string _NoticeText, double X, double Y)
        {
            string txt = _NoticeText;
            if (txt == "")
                txt = "© 2024 Bluefield Patterns Ltd.";
            m_ShowNotice = Show;
            m_NoticeString = txt;
            m_dpNotice = new Point2D(X, Y);
        }
        /// <summary>
        /// Style 1 and style 0 are kept as given, and any other value becomes -1; for example, 5 is
        /// stored as -1.
        /// </summary>
        public void SetPrintReferenceMarkStyle(Int16 Style)
        {
            if (Style == 1)
            {
                m_PrintRefStyle = Style;
                return;
            }
            else if (Style == 0)
            {
                m_PrintRefStyle = 0;
                return;
            }
            m_PrintRefStyle = -1;
        }
        public void SetRestorePrintFolder(string Folder)
        {
            m_RestorePrintFolder = Folder;
        }
        public void SetReprint(bool Reprint)
        {
            m_Reprint = Reprint;
        }
        /// <summary>
        /// Prints one file by passing empty strings for the other six names.
        /// </summary>
        public void PrintFile(string Name1)
        {
            PrintFiles(Name1, "", "", "", "", "", "");
        }
        // Method to find root directory by name
        private static string GetRootDirectory(string fullPath, string rootName)
        {
            DirectoryInfo currentDir = new DirectoryInfo(fullPath);

            while (currentDir != null && !string.Equals(currentDir.Name, rootName, StringComparison.OrdinalIgnoreCase))
            {
                currentDir = currentDir.Parent;
            }

            return currentDir?.FullName;
        }
        /// <summary>
        /// Loads a LAS file from the "TestDxfWriteR11\data" folder below the "CADEngineSOURCE" ancestor folder,
        /// saves it as an R11 DXF file in the system's temporary directory and shows both paths in a message box.
        /// </summary>
        /// <param name="lasFilename">The filename of the LAS file to be exported.</param>
        private void ExportDxfR11(string lasFilename)
        {
            string sourcePath = GetRootDirectory(System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location), "CADEngineSOURCE");
            string lasPath = Path.Combine(sourcePath, "TestDxfWriteR11\\data");
            string saveDxfPath = Path.GetTempPath();
            // This local m_DB hides the field, so the export works on a separate database and
            // leaves the control's drawing untouched.
            lorrira.DBase m_DB = new lorrira.DBase();  // local instance here.
            string lasFullPathFilename = Path.Combine(lasPath, lasFilename);
            lorrira.LASFormat.LoadLAS(ref m_DB, lasFullPathFilename);
            lorrira.DXFWriteR11 dxfWriterR11 = new lorrira.DXFWriteR11();
            string dxfFilename = Path.GetFileNameWithoutExtension(lasFullPathFilename) + "_R11.dxf";
            string dxfFilenameWithPath = Path.Combine(saveDxfPath, dxfFilename);
            dxfWriterR11.SaveDXF(ref m_DB, dxfFilenameWithPath);
            MessageBox.Show("File loaded: " + lasFullPathFilename + "\r\n" +
                "File saved: " + dxfFilenameWithPath + "\r\n", "Save DXF R11", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }
        /// <summary>
        /// Loads a LAS file from the "TestDxfWriteR2000\data" folder below the "CADEngineSOURCE" ancestor folder,
        /// saves it as an R2000 DXF file in "c:\dxf" and shows both paths in a message box.
        /// </summary>
        /// <param name="lasFilename">The filename of the LAS file to be exported.</param>
        private void ExportDxfR2000(string lasFilename)
        {
            string sourcePath = GetRootDirectory(System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location), "CADEngineSOURCE");
            string lasPath = Path.Combine(sourcePath, "TestDxfWriteR2000\\data");
            string saveDxfPath = "c:\\dxf";
            // As in ExportDxfR11, the local database keeps the control's own drawing out of the
            // export.
            lorrira.DBase m_DB = new lorrira.DBase();  // local instance here.
            string lasFullPathFilename = Path.Combine(lasPath, lasFilename);
            lorrira.LASFormat.LoadLAS(ref m_DB, lasFullPathFilename);
            lorrira.DXFWriteR2000 dxfWriterR200 = new lorrira.DXFWriteR2000();
            string dxfFilename = Path.GetFileNameWithoutExtension(lasFullPathFilename) + "_R200.dxf";
            string dxfFilenameWithPath = Path.Combine(saveDxfPath, dxfFilename);
            dxfWriterR200.SaveDXF(ref m_DB, dxfFilenameWithPath);
            MessageBox.Show("File loaded: " + lasFullPathFilename + "\r\n" +
                "File saved: " + dxfFilenameWithPath + "\r\n", "Save DXF R2000", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }
        /// <summary>
        /// Starts the interactive sorted symbol creation tool.
        /// </summary>
        public void TestSymbolCreateSorted()
        {
            m_DB.m_ToolMgr.InvokeTool(ref m_DB, "ToolSymbolCreateSorted");
        }
        /// <summary>
        /// Numbers the parts of one selected symbol placement by adding text entities to the
        /// drawing. An empty layer array means layer 1 only. Any selection other than a single
        /// INSERT shows a warning and adds nothing.
        /// </summary>
        public void AddTextPointNumbers(int[] layersIn, double textHeight)
        {
            EntList selectedEntities = new EntList();
            m_DB.GetSelectedEntities(ref selectedEntities);
            HashSet<int> layers = new HashSet<int>();

            if (layersIn.Length == 0)
            {
                layers.Add(1);  // default
            }
            else
            {
                for (int i = 0; i < layersIn.Length; i++)
                    layers.Add(layersIn[i]);
            }
            bool isSymbol = false;
            Matrix identityMatrix = new Matrix();
            if (selectedEntities != null && selectedEntities.Count == 1)
            {
                Entity entity = selectedEntities[0];
                if (entity.GetKind() == (int)Entity.Kind.INSERT)
                {
                    isSymbol = true;
                    Insert2D symbol = (Insert2D)entity;
                    EntList exploded = null;
                    // Exploding with an identity matrix gives the placement's parts in drawing
                    // coordinates without changing the placement itself.
                    symbol.Explode(ref m_DB, out exploded, identityMatrix);
                    Entity pE1;
                    int count = 1; // Start numbering at 1
                    if (exploded.First(out pE1))
                    {
                        do
                        {
                            // LINE and POLYLINE parts on the chosen layers get red numbers at
                            // their first point. Notches on any layer get blue numbers shifted
                            // right by one text height. Both kinds share one counter, so numbering
                            // runs through them in exploded order.
                            if (pE1.GetKind() == (int)Entity.Kind.LINE || pE1.GetKind() == (int)Entity.Kind.POLYLINE)
                            {
                                int layer = pE1.GetLayer();
                                if (layers.Contains(layer))
                                {
                                    // Create and add text point number
                                    Text2D textEntity = new Text2D();
                                    textEntity.SetPoint(0, pE1.GetFirstPoint());
                                    textEntity.SetHeight(textHeight);
                                    textEntity.SetText(count.ToString());
                                    textEntity.SetUseRGB(true);

                                    textEntity.SetRGB(255, 0, 0);

                                    Entity ent = textEntity;
                                    m_DB.Add(ref ent);
                                    count++;
                                }
                            }
                            else if (pE1.IsNotch())
                            {
                                Text2D textEntity = new Text2D();
                                Point2D p = pE1.GetFirstPoint();
                                p.x += textHeight;
                                textEntity.SetPoint(0, p);  // shift X over a bit
                                textEntity.SetHeight(textHeight);
                                textEntity.SetText(count.ToString());
                                textEntity.SetUseRGB(true);

                                textEntity.SetRGB(0, 0, 255);

                                Entity ent = textEntity;
                                m_DB.Add(ref ent);
                                count++;
                            }
                        } while (exploded.Next(out pE1));
                    }
                }
            }
            if (!isSymbol)
            {
                MessageBox.Show("Please select a single symbol entity.", "Add Text Point Numbers", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            Refresh();
        }
        /// <summary>
        /// Shows each selected entity with a 1-based position, its kind number, its layer and its
        /// class name, adding the symbol name for placements.
        /// </summary>
        public void ObjectList()
        {
            EntList entities = new EntList();
            m_DB.GetSelectedEntities(ref entities);
            if (entities != null && entities.Count > 0)
            {
                System.Text.StringBuilder message = new System.Text.StringBuilder();
                message.AppendLine("Entity Kinds and Layers:");
                for (int i = 0; i < entities.Count; i++)
                {
                    Entity entity = entities[i];
                    if (entity != null)
                    {
                        int kind = entity.GetKind();
                        int layer = entity.GetLayer();
                        string type = entity.GetType().Name;
                        // get sym name if insert entity
                        if (kind == (int)Entity.Kind.INSERT)
                        {
                            string name = ((Insert2D)entity).GetName();
                            message.AppendLine($"Entity {i + 1}: Kind={kind}, Layer={layer}, Class={type} {name}");
                        }
                        else
                        {
                            message.AppendLine($"Entity {i + 1}: Kind={kind}, Layer={layer}, Class={type}");
                        }
                    }
                }
                MessageBox.Show(message.ToString(), "Entity List", MessageBoxButtons.OK, MessageBoxIcon.Information);
            }
            else
            {
                MessageBox.Show("No entities selected.", "Entity List", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }
        /// <summary>
        /// Runs ExportDxfR2000 on four named files in turn; each call loads its file, writes the
        /// DXF and shows its own message box.
        /// </summary>
        public void TestWriteDxfR2000()
        {
            this.ExportDxfR2000("Cameo_Pants.las");
            this.ExportDxfR2000("Cameo_Blouse.las");
            this.ExportDxfR2000("Cameo_100_1.las");
            this.ExportDxfR2000("Cameo_100_2.las");

        }
        /// <summary>
        /// Same sequence as above, using the R11 writer and saving to the temporary folder.
        /// </summary>
        public void TestWriteDxfR11()
        {
            this.ExportDxfR11("Cameo_Pants.las");
            this.ExportDxfR11("Cameo_Blouse.las");
            this.ExportDxfR11("Cameo_100_1.las");
            this.ExportDxfR11("Cameo_100_2.las");
        }
        /// <summary>
        /// Prints the specified files using "PrintDlg" class.
        /// </summary>
        /// <param name="Name1">The path of the first file to print.</param>
        /// <param name="Name2">The path of the second file to print, or an empty string if not needed.</param>
        /// <param name="Name3">The path of the third file to print, or an empty string if not needed.</param>
        /// <param name="Name4">The path of the fourth file to print, or an empty string if not needed.</param>
        /// <param name="Name5">The path of the fifth file to print, or an empty string if not needed.</param>
        /// <param name="Name6">The path of the sixth file to print, or an empty string if not needed.</param>
        /// <param name="Name7">The path of the seventh file to print, or an empty string if not needed.</param>
        public void PrintFiles(string Name1, string Name2, string Name3, string Name4, string Name5, string Name6, string Name7)
        {
            // A new dialog is created for each call and gets the shared database plus a copy of
            // every staged print setting.
            PrintDlg frm = new PrintDlg();
            frm.m_DB = m_DB;
            frm.m_AllBlack = m_AllToBlack;
            frm.m_ScaleType = m_ScaleType;
            frm.m_LineWidth = m_PrintLineWidth;
            frm.m_PrinterPageDelay = m_PrinterPageDelay;
            frm.m_EnablePrintScale = m_EnablePrintScale;
            frm.m_EnablePieceSelect = m_EnablePieceSelect;
            frm.m_EnableTileSelect = m_EnableTileSelect;
            frm.m_LaunchPrintSetup = m_LaunchPrintSetup;
            frm.m_PrintHelpFilename = m_PrintHelpFilename;
            frm.m_ShowNotice = m_ShowNotice;
            frm.m_NoticeString = m_NoticeString;
            frm.m_dpNotice = m_dpNotice;
            frm.m_PrintRefStyle = m_PrintRefStyle;
            frm.m_RestorePrintFolder = m_RestorePrintFolder;
            frm.m_Reprint = m_Reprint;
            // Name1 is added even when empty; the later names are added only when they are neither
            // null nor empty.
            frm.AddFile(Name1);
            if (!string.IsNullOrEmpty(Name2))
                frm.AddFile(Name2);
            if (!string.IsNullOrEmpty(Name3))
                frm.AddFile(Name3);
            if (!string.IsNullOrEmpty(Name4))
                frm.AddFile(Name4);
            if (!string.IsNullOrEmpty(Name5))
                frm.AddFile(Name5);
            if (!string.IsNullOrEmpty(Name6))
                frm.AddFile(Name6);
            if (!string.IsNullOrEmpty(Name7))
                frm.AddFile(Name7);
            // ShowDialog blocks until the dialog closes. After that, the staged print settings go
            // back to their defaults, so each setting applies to one print only.
            frm.ShowDialog();
            ResetPrintSettings();
        }
        /// <summary>
        /// Restores the same defaults the field initialisers give, except that the help file name
        /// becomes empty rather than null. m_Reprint is left unchanged.
        /// </summary>
        private void ResetPrintSettings()
        {
            m_AllToBlack = false;
            m_ScaleType = 0;
            m_PrintLineWidth = 1;
            m_PrinterPageDelay = 0;
            m_EnablePrintScale = m_EnablePieceSelect = m_EnableTileSelect = true;
            m_LaunchPrintSetup = true;
            m_PrintHelpFilename = String.Empty;
            m_ShowNotice = false;
            m_NoticeString = string.Empty;
            m_dpNotice = new Point2D(0.0, 0.0);
            m_PrintRefStyle = 0;
            m_RestorePrintFolder = string.Empty;
        }
        public void SetPrintScale(long ScaleType)
        {
            m_ScaleType = (int)ScaleType;
        }
        public bool StartDigitizer()
        {
            int hWnd = this.Handle.ToInt32();
            MessageBeep(0);
            return false;
        }
        public void StopDigitizer()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public bool IsDigActive()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public void InitWintab()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }
        public void SetDigPoint(int x, int y)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
        }

        public Point2D DigToWorld(double x, double y)
        {
            Point2D p = new Point2D();
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return p;
        }

        public long OnWinTabPacket(long wParam, long lParam)
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return 0;
        }
        public bool CBPastable()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool CBCopy()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool CBCut()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        public bool CBPaste()
        {
            MessageBox.Show("API FUNCTION NOT IMPLEMENTED");
            return false;
        }
        /// <summary>
        /// Clears the typed input after processing, even when ProcessCommandString could not parse
        /// it, and then repaints.
        /// </summary>
        public void ProcessEnterKey()
        {
            ProcessCommandString();
            m_DB.m_ToolMgr.m_Input = String.Empty;
            Refresh();
        }
        /// <summary>
        /// Turns the typed command text into input for the active tool, or into events when
        /// interception is on. It must run before the input is cleared.
        /// </summary>
        public void ProcessCommandString()
        {
            ToolMgr tmgr = m_DB.m_ToolMgr;
            if (m_DB.m_ToolMgr.m_Input == string.Empty)
            {
                // An empty line acts as a click, through the OnLButtonDown overload that takes no
                // point.
                tmgr.OnLButtonDown(ref m_DB);
                return;
            }
            PointInfo info;
            Point2D P = null;
            // Decimal separators in the input are normalised before parsing. ReadPoint also
            // receives the tool manager's press and current positions along with the text.
            tmgr.AdjustForDecimalSeparator(ref tmgr.m_Input);
            if (Util.ReadPoint(ref m_DB, tmgr.m_Input, out P, tmgr.m_DownPos, tmgr.m_CurrentPos, out info))
            {
                // A full X,Y entry is reported through FireOnXY. Without interception it is
                // adjusted for the entry mode and then fed to the tool as a click.
                if (info.HasX && info.HasY)
                {
                    FireOnXY(P.x, P.y);
                    if (!m_InterceptCommand)
                    {
                        Point2D EMP = tmgr.EntryModeAdjustPoint(P, ref m_DB);
                        tmgr.OnLButtonDown(EMP, ref m_DB);
                    }
                }
                else
                {
                    // With only one value the entry is a direct distance. info.X is reported, and
                    // without interception the P produced by ReadPoint goes to the tool with no
                    // entry-mode adjustment.
                    FireOnDirectDistance(info.X);
                    if (!m_InterceptCommand)
                        tmgr.OnLButtonDown(P, ref m_DB);
                }
                // The input is cleared only after a successful parse; on failure, ProcessEnterKey
                // clears it anyway.
                tmgr.m_Input = String.Empty;
            }
        }
        /// <summary>
        /// Line-type indexes are 1-based: 1 reads m_Linetypes[0]. An index of 0, or one above the
        /// count, gives an empty string.
        /// </summary>
        public string GetLineTypeDescription(long LineTypeIndex)
        {
            string str = "";
            int index = (int)LineTypeIndex - 1;
            if ((index >= 0) && (index < m_DB.m_Linetypes.Count))
            {
                str = m_DB.m_Linetypes[index].m_Desc;
            }
            return str;
        }

        public long GetLineTypeCount()
        {
            return m_DB.m_Linetypes.Count;
        }
        /// <summary>
        /// Focus is set on a timer tick 100 ms later rather than immediately, so the calling
        /// handler returns before the focus changes; the tick turns the timer off again.
        /// </summary>
        public void SetFocus()
        {
            SetFocusTimer.Interval = 100;
            SetFocusTimer.Enabled = true;
        }
        public void SetFocusParent()
        {
            SetFocusTimer2.Interval = 100;
            SetFocusTimer2.Enabled = true;
        }
        private void SetFocusTimerTick(object sender, System.EventArgs e)
        {
            this.Focus();
            SetFocusTimer.Enabled = false;
        }
        /// <summary>
        /// Needs a parent control when the tick fires; it focuses that parent and disables the
        /// timer.
        /// </summary>
        private void SetFocusTimerTick2(object sender, System.EventArgs e)
        {
            this.Parent.Focus();
            SetFocusTimer2.Enabled = false;
        }

        private void CADControl_Load(System.Object sender, System.EventArgs e)
        {

        }

        /// <summary>
        /// Scrolls the drawing by the change in scroll value. Small and large steps pass the
        /// difference on unchanged. Thumb dragging is limited to 10 per event, so a drag from 50 to
        /// 80 scrolls by only 10. First, Last and EndScroll do not scroll, but every event
        /// invalidates the control.
        /// </summary>
        private void CADControl_Scroll(System.Object sender, ScrollEventArgs e)
        {
            bool bHorizontal = e.ScrollOrientation == ScrollOrientation.HorizontalScroll;
            int dif = e.NewValue - e.OldValue;
            switch (e.Type)
            {
                case ScrollEventType.SmallDecrement:    // Min Side  // Left / Down
                case ScrollEventType.LargeDecrement:    // Min Side - Below any listed below
                    m_DB.Scroll(dif, bHorizontal);
                    break;
                case ScrollEventType.SmallIncrement:    // Max Side  // Right / Up 
                case ScrollEventType.LargeIncrement:    // Max Side - Below any listed below
                    m_DB.Scroll(dif, bHorizontal);
                    break;
                case ScrollEventType.ThumbTrack:    // Thumb Being Dragged
                    if (dif > 10) dif = 10;
                    if (dif < -10) dif = -10;
                    m_DB.Scroll(dif, bHorizontal);
                    break;
                case ScrollEventType.First:     // Scroll Min
                    break;
                case ScrollEventType.Last:      // Scroll Max
                    break;
                case ScrollEventType.EndScroll: // End of Scroll - Mouse Release
                    break;
            }
            Invalidate();
        }
        /// <summary>
        /// Opens a modal information dialog that receives the entity list, the symbol definitions,
        /// the database and this control.
        /// </summary>
        public void ObjectInfo()
        {
            ObjectInfo f = new ObjectInfo();
            f.m_eList = m_DB.m_EntList;
            f.m_SymDefs = m_DB.m_SymDefs;
            f.m_DB = m_DB;
            f.m_CAD = this;
            f.ShowDialog();
        }

        private void bindingSource1_CurrentChanged(System.Object sender, System.EventArgs e)
        {

        }

        /// <summary>
        /// The timers and binding source were created inside the components container, so disposing
        /// it releases them together with the control.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer setup: it creates the container-owned timers and binding source and wires the
        /// timer ticks and the Load, Scroll and KeyPress handlers. The timers stay disabled until a
        /// method sets their Interval and Enabled. DoubleBuffered is turned on here, before the
        /// constructor adjusts the paint styles.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bindingSource1 = new System.Windows.Forms.BindingSource(this.components);
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.SetFocusTimer = new System.Windows.Forms.Timer(this.components);
            this.SetFocusTimer2 = new System.Windows.Forms.Timer(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bindingSource1)).BeginInit();
            this.SuspendLayout();
            // 
            // bindingSource1
            // 
            this.bindingSource1.CurrentChanged += new System.EventHandler(this.bindingSource1_CurrentChanged);
            // 
            // timer1
            // 
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // SetFocusTimer
            // 
            this.SetFocusTimer.Tick += new System.EventHandler(this.SetFocusTimerTick);
            // 
            // SetFocusTimer2
            // 
            this.SetFocusTimer2.Tick += new System.EventHandler(this.SetFocusTimerTick2);
            // 
            // CADControl
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.DoubleBuffered = true;
            this.Name = "CADControl";
            this.Load += new System.EventHandler(this.CADControl_Load);
            this.Scroll += new System.Windows.Forms.ScrollEventHandler(this.CADControl_Scroll);
            this.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.CADControl_KeyPress);
            ((System.ComponentModel.ISupportInitialize)(this.bindingSource1)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
