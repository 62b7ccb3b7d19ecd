/*
 * Keeps a stack of interactive Tool objects and routes mouse clicks, mouse moves, key presses and
 * typed command strings to the tool on top of it. Before a point reaches the tool, it may be
 * adjusted by auto-snap, ortho locking or relative entry. After each input it checks whether the
 * tool has finished; if so the tool is terminated and popped, and a finished snap tool hands its
 * point to the tool beneath as a click. Events go to the host through DB.m_CAD, and every Fire
 * call is suppressed while m_InPrint is set. Zoom and pan helpers work directly on DB.m_Pipeline.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Drawing;
using Microsoft.VisualBasic;

namespace lorrira
{
	[Serializable]
	public class ToolMgr
	{
		/// <summary>
		/// Top of stack is the active tool. A non-nested tool clears the stack when added, so
		/// deeper entries are only ever nested tools, such as snaps, pushed over the tool that will
		/// receive their result.
		/// </summary>
		private System.Collections.Stack m_ToolStack;
		/// <summary>
		/// Last point delivered to a tool. It is the base for relative entry, polar "distance a
		/// angle" input, direct distance and ortho locking.
		/// </summary>
		public Point2D m_DownPos;
		/// <summary>
		/// Latest adjusted mouse-move point. Direct distance and ReadPoint use it together with
		/// m_DownPos to get a direction.
		/// </summary>
		public Point2D m_CurrentPos;
		private System.Windows.Forms.MouseEventArgs m_MouseEvents;
		private System.Windows.Forms.KeyEventArgs m_KeyEvents;
		/// <summary>
		/// True between a key event being stored and the end of the next OnKeypress or
		/// three-argument OnKeyUp. The Control, Shift and Alt queries only report a modifier while
		/// it is set.
		/// </summary>
		private bool m_UseKeyEvents;
		/// <summary>
		/// Name passed to the last InvokeTool call other than "ToolSelect". A Space key repeats
		/// this tool.
		/// </summary>
		private string m_LastToolName;
		public System.Drawing.Point m_MouseDown;
		public System.Drawing.Point m_MouseUp;
		public System.Drawing.Point m_MousePos;
		public bool m_IsSnapPoint;
		private CommandMgr m_CmdMgr;
		/// <summary>
		/// Characters typed so far on the command line. Return reads it as a point or distance, and
		/// two non-numeric characters are looked up as a command.
		/// </summary>
		public string m_Input;
		/// <summary>
		/// Recursion guard for the fallback in OnLButtonDown that invokes "ToolSelect" and replays
		/// the click.
		/// </summary>
		private bool m_ToolInvokedSafetyNet;
		/// <summary>
		/// Prompt text last announced through FireOnNewMessage. OnMouseMove fires again only when
		/// the tool's message differs from this.
		/// </summary>
		private string m_FiredMessageString;
		/// <summary>
		/// Window saved before a zoom. ZoomPreviousTool swaps it with the current window.
		/// </summary>
		public BRect2D m_PrevZoom;
		/// <summary>
		/// Tick stamps (100 ns units) set by Start and Stop. HasMouseMoved treats a gap shorter
		/// than a quarter second as "not moved".
		/// </summary>
		public long m_StartTicks;
		public long m_StopTicks;
		/// <summary>
		/// While true, OKtoFire returns false, so none of the Fire* wrappers reach the host.
		/// </summary>
		public bool m_InPrint;
		public bool m_DecimalSeparatorPeriod=true; //also see \devp\numbers\period-or-comma.cpp

		public ToolMgr()
		{
            m_ToolStack = new System.Collections.Stack();
            m_CmdMgr = new CommandMgr();

            m_DownPos = new Point2D();
            m_CurrentPos = new Point2D();

			m_MouseDown     = new System.Drawing.Point();
			m_MouseUp		= new System.Drawing.Point();
			m_MousePos		= new System.Drawing.Point();

            m_IsSnapPoint = false;
            m_ToolInvokedSafetyNet = false;

            // Formatting 0.0 with the current culture gives "0.0" or "0,0", and character 1 is the
            // decimal separator. So a comma culture leaves the flag false, and
            // AdjustForDecimalSeparator later uses that.
            string s = String.Format("{0:0.0}",0.0);
			m_DecimalSeparatorPeriod = (s[1]=='.'); 
		}

        /// <summary>
        /// Single gate shared by every Fire* wrapper below. Each wrapper calls the matching
        /// DB.m_CAD method only when this returns true.
        /// </summary>
        public bool OKtoFire()
        {

            if (m_InPrint)
                return false;

            return true;
        }

        public void FireOnMeasureDistanceSegmentLength(ref DBase DB, double length)
        {
			if (OKtoFire())
              DB.m_CAD.FireOnMeasureDistanceSegmentLength(length);
        }

		public void FireOnMeasureDistanceToolComplete(ref DBase DB, double Dist)
		{
			if (OKtoFire())
                DB.m_CAD.FireOnMeasureDistanceToolComplete(Dist);
		}

		public void FireOnMeasureAngleToolComplete(ref DBase DB, double Angle)
		{
			if (OKtoFire())
                DB.m_CAD.FireOnMeasureAngleToolComplete(Angle);
		}

		public void FireOnToolMeasureXYComplete(ref DBase DB, double dx, double dy)
		{
			if (OKtoFire())
                DB.m_CAD.FireOnToolMeasureXYComplete(dx, dy);
		}

        public void FireOnNewMessage(ref DBase DB)
        {
			if (OKtoFire())
              DB.m_CAD.FireOnNewMessage();
        }

		public void FireOnSelectObject(ref DBase DB)
		{
			if (OKtoFire())
				DB.m_CAD.FireOnSelectObject();
		}

        public void FireOnDeSelectAll(ref DBase DB)
        {
			if (OKtoFire())
              DB.m_CAD.FireOnDeSelectAll();
        }

        public void FireOnDrawingModified(ref DBase DB)
        {
			if (OKtoFire())
              DB.m_CAD.FireOnDrawingModified();
        }

        public void FireOnEscapeKey(ref DBase DB)
        {
			if (OKtoFire())
              DB.m_CAD.FireOnEscapeKey();
        }
        public void FireOnSpaceBar(ref DBase DB)
        {
			if (OKtoFire())
               DB.m_CAD.FireOnSpaceBar();
        }

        public void FireOnDeleteKey(ref DBase DB)
        {
			if (OKtoFire())
                DB.m_CAD.FireOnDeleteKey();
        }

		public void FireOnEnterKey(ref DBase DB)
		{
			if (OKtoFire())
				DB.m_CAD.FireOnEnterKey();
		}

		public void FireOnNewCommand(ref DBase DB, int id)
		{
			if (OKtoFire())
				DB.m_CAD.FireOnNewCommand(id);
		}

        public void FireOnToolComplete(ref DBase DB, int id)
        {
			if (OKtoFire())
                DB.m_CAD.FireOnToolComplete(id);
        }

        public void FireOnUserToolLButtonDown(ref DBase DB, double x, double y)
        {
			if (OKtoFire())
                DB.m_CAD.FireOnUserToolLButtonDown(x, y);
        }

        public void FireOnUserToolInit(ref DBase DB)
        {
			if (OKtoFire())
                DB.m_CAD.FireOnUserToolInit();
        }

        public void FireOnToolInit(ref DBase DB, int id, bool b)
        {
			if (OKtoFire())
                DB.m_CAD.FireOnToolInit(id, b);
        }

        public void FireOnXY(ref DBase DB, double x, double y)
        {
			if (OKtoFire())
                DB.m_CAD.FireOnXY(x, y);
        }

        public void FireOnNewCommandLine(ref DBase DB)
        {
			if (OKtoFire())
             DB.m_CAD.FireOnNewCommandLine();
        }

        public void FireOnDirectDistance(ref DBase DB, double d)
        {
			if (OKtoFire())
               DB.m_CAD.FireOnDirectDistance(d);
		}

		public void FireOnDimDistInput(ref DBase DB, double d)
		{
			if (OKtoFire())
				DB.m_CAD.FireOnDimDistInput(d);
		}

		public void FireOnDimStringInput(ref DBase DB, String str)
		{
			if (OKtoFire())
				DB.m_CAD.FireOnDimStringInput(str);
		}

		public void Send2LetterCommand(ref DBase DB, string cmd)
        {
			string c = cmd;
            // Only a positive ID counts as found and is forwarded to the host. Any other value is
            // dropped without notice.
            int id = m_CmdMgr.FindIDByCmdName(c);
            if (id > 0)
                FireOnNewCommand(ref DB, id);
        }

        public void ProcessCommandString(string CmdString, ref DBase DB)
        {
            string cmdU = CmdString.ToUpper();

            try
            {
                switch (cmdU)
                {
                    case "ABORT":
                    case "CANCEL":
                        // Clears the stack without calling Abort or Terminate on the tools it
                        // held.
                        m_ToolStack.Clear();
                        break;

                    case "CLOSE":
                        OnClose(ref DB);
                        break;

                    default:
                        // The empty check uses the original string, not the upper-cased copy. An
                        // empty command empties the tool stack just as ABORT does.
                        if (CmdString == String.Empty)
                        {
                            m_ToolStack.Clear();
                            break;
                        }

                        Tool tool = null;
                        // With no active tool a non-empty string does nothing. If the tool is not
                        // in a point state, it skips parsing and only gets a done-state check.
                        if (PeekTool(out tool))
                        {
                            if (tool.IsPointState())
                            {
                                double x = m_DownPos.x;
                                double y = m_DownPos.y;
                                double dx = 0, dy = 0;

                                // Polar form "distance a angle", where 'a' must come after the
                                // first character. For "10a45", D comes from "10" via
                                // Parser.ToDist, A is 45 degrees, and the point lies 10 units from
                                // m_DownPos at 45 degrees.
                                if (CmdString.IndexOf('a') > 0)
                                {
                                    string tmpString = CmdString;
                                    int n = tmpString.IndexOf('a');
                                    string distance = tmpString.Substring(0, n);
                                    string angle = tmpString.Substring(n + 1);
                                    double D = 0;
                                    double A = 0;
                                    Parser.ToDist(distance, ref D);
                                    A = Convert.ToDouble(angle);
                                    Point2D p = Math2D.PolarPoint(m_DownPos, D, Math2D.DegToRad(A));

                                    tool.OnLButtonDown(p, ref DB);
                                    // Updated after the tool call, so the next polar or relative
                                    // entry measures from the point just placed.
                                    m_DownPos = p;
                                }
                                else
                                {
                                    // The letter is preset to 'r' before parsing the horizontal
                                    // part, and to 'u' later for the vertical part.
                                    // Parser.ParseDist receives CmdString by reference, so the
                                    // second call sees what the first left of it. The offset is
                                    // added only when the returned letter is space, 'r' or 'l' for
                                    // x, or space, 'u' or 'd' for y.
                                    char c1 = 'r';
                                    if (Parser.ParseDist(ref CmdString, ref dx, ref c1))
                                    {
                                        switch (c1)
                                        {
                                            case ' ':
                                            case 'r':
                                            case 'l':
                                                x += dx;
                                                break;
                                        }
                                    }

                                    c1 = 'u';
                                    if (Parser.ParseDist(ref CmdString, ref dy, ref c1))
                                    {
                                        switch (c1)
                                        {
                                            case ' ':
                                            case 'u':
                                            case 'd':
                                                y += dy;
                                                break;
                                        }
                                    }

                                    // Any part that failed to parse leaves that coordinate at
                                    // m_DownPos. For example, only dx = 5 from a base of (2,3)
                                    // gives (7,3).
                                    Point2D p2 = new Point2D(x, y);
                                    tool.OnLButtonDown(p2, ref DB);
                                    m_DownPos = p2;
                                }
                            }

                            ProcessDoneState(tool, ref DB);
                        }
                        break;
                }
            }

            catch
            {
            }
        }

        /// <summary>
        /// Places a point dDist away from m_DownPos in the direction set by m_CurrentPos. The snap
        /// flag is set only for the duration of the call, so AdjustPoint leaves the computed point
        /// unchanged.
        /// </summary>
        public void DoDirectDistance(double dDist, ref DBase DB)
        {
            Point2D p = Math2D.PolarPointFromBacksight(m_DownPos, m_CurrentPos, dDist, 0.0);
            m_IsSnapPoint = true;
            OnLButtonDown(p, ref DB);
            m_IsSnapPoint = false;

        }

        /// <summary>
        /// Expects tool to be the top of the stack, because it pops the top entry, not this tool.
        /// </summary>
        public void ProcessDoneState(Tool tool, ref DBase DB)
        {
            if (tool.IsDone() || tool.IsAborted())
            {
                // Terminate runs before the pop, while the tool is still top, whether it finished
                // or was aborted.
                tool.Terminate(ref DB);
                if (m_ToolStack.Count > 0)
                {
                    m_ToolStack.Pop();

                    // Only a snap tool that completed normally passes its point on. An aborted
                    // snap leaves the tool beneath waiting, with no click delivered.
                    if (!tool.IsAborted() && tool.IsSnap())
                    {
                        Point2D p = new Point2D();
                        if (tool.GetSnapPoint(out p))
                        {
                            Tool newtool = null;
                            if (PeekTool(out newtool))
                                newtool.OnLButtonDown(p, ref DB);
                        }
                    }
                }
            }
        }

        public bool CurrentToolIsPointState() 
        {
            if (m_ToolStack.Count == 0)
                return false;
            return ((Tool)m_ToolStack.Peek()).IsPointState();
        }

        public System.Windows.Forms.Cursor GetCursor(Point2D p)
        {
            Tool tool;
            if (PeekTool(out tool))
                return tool.GetCursor(p);
            return System.Windows.Forms.Cursors.Default;
        }

        /// <summary>
        /// Returns false with tool set to null on an empty stack. Most members below rely on this
        /// so they do nothing when no tool is active.
        /// </summary>
        public bool PeekTool(out Tool tool)
        {
            tool = null;
            if (m_ToolStack.Count == 0)
                return false;
            tool = (Tool)m_ToolStack.Peek();
            return true;
        }

        /// <summary>
        /// Pushes the tool, initialises it and announces it to the host. In preview mode a tool not
        /// valid there is dropped silently, and nothing is pushed or fired.
        /// </summary>
        public void AddTool(Tool tool, ref DBase DB)
        {
            if (DB.m_Sys.m_PreviewMode)
            {
                if (!tool.ValidInPreviewMode())
                    return;
            }

            // A nested tool stays above the current ones. Any other tool replaces the whole stack,
            // and the replaced tools do not get Terminate.
            if (!tool.IsNested())
                m_ToolStack.Clear();

            m_ToolStack.Push(tool);
            tool.Init(ref DB);

            Boolean b = tool.IsNested();
            FireOnToolInit(ref DB, tool.GetID(), b);
            // Tools that are done as soon as Init returns are popped here before any input
            // arrives.
            ProcessDoneState(tool, ref DB); //maybe it finished instantly.
        }

        public void SetDownPos(Point2D p)
        {
            // Stores a new Point2D built from p rather than p itself, so later changes to the
            // caller's object do not move the base point.
            m_DownPos = new Point2D(p);
        }

        public void SetMouseEvents(ref System.Windows.Forms.MouseEventArgs e)
        {
            m_MouseEvents = e;
            m_MousePos = e.Location;
        }

        /// <summary>
        /// These are the Keys.Up, Keys.Down, Keys.Left and Keys.Right values as characters, which
        /// is what OnKeyUp gets by casting e.KeyValue to char.
        /// </summary>
        public bool IsArrowKey(Char Key)
        {
            if (Key == '&') return true; //up
            if (Key == '(') return true; //down
            if (Key == '%') return true; //left
            if (Key == '\'') return true; //right

            return false;
        }

        //also see ToolPan.cs.
        public void PanKey(ref DBase DB, Char Key)
        {
            // Moves the view centre by an eighth of the visible world window. For example, a
            // window 800 units high pans up or down by 100, and one 1200 wide pans left or right
            // by 150.
            BRect2D rect = DB.m_Pipeline.GetWorldWindow();
            Point2D p = rect.Center();
            double w = rect.Width();
            double h = rect.Height();

            // These offsets (Height()/8, and Width()/8) were carefully considered and are qchosen to be easily undone using ctrl-Z (undo) in Autocad.
            // again, see the same code in ToolPan.cs.

            if (Key == '&') //up
                p = Math2D.PolarPoint(p, h / 8, Math.PI / 2);

            else if (Key == '(') //down
                p = Math2D.PolarPoint(p, h / 8, -Math.PI / 2);

            else if (Key == '%') //left
                p = Math2D.PolarPoint(p, w / 8, Math.PI);

            else if (Key == '\'') //right
                p = Math2D.PolarPoint(p, w / 8, 0);

            else return;

            // Reached only for the four arrow characters; any other key returned earlier without
            // panning.
            DB.m_Pipeline.Pan(p);
        }

        /// <summary>
        /// Only records the event so the modifier queries can read Control, Shift or Alt during the
        /// mouse handling that follows.
        /// </summary>
        public void OnKeyDown(ref System.Windows.Forms.KeyEventArgs e, ref DBase DB)
        {
            m_KeyEvents = e;
            m_UseKeyEvents = true;
        }

        public bool OnKeyUp(ref System.Windows.Forms.KeyEventArgs e, ref DBase DB)
        {
            m_KeyEvents = e;
            m_UseKeyEvents = true;

            // Treats the key code as a character, so only the arrow codes listed in IsArrowKey
            // pan. Returning true tells the caller the key was consumed.
            char c = (char)e.KeyValue;

            if (IsArrowKey(c))
            {
                PanKey(ref DB, c);
                return true;
            }

            return false;
        }

        /// <summary>
        /// Passes the culture flag set in the constructor to Util.CommaToDecimalSeparator, which
        /// edits Input in place.
        /// </summary>
        public void AdjustForDecimalSeparator(ref string Input)
        {
            Util.CommaToDecimalSeparator(m_DecimalSeparatorPeriod, ref Input);
        }

        /// <summary>
        /// Builds the command line one character at a time and acts on Escape, Backspace, Return,
        /// Space and two-letter commands. The return value says whether the key was consumed. Every
        /// path except the version message ends by clearing the key-event flag and firing
        /// OnNewCommandLine.
        /// </summary>
        public bool OnKeypress(ref System.Windows.Forms.KeyPressEventArgs e, ref DBase DB, bool InterceptCommand)
        {
            bool HandledKey = false;

            // All keys should be intercepted if we are in the IsPointState()
            if (e.KeyChar == (char)Keys.Escape)       // Escape key
            {
                AbortTool(ref DB);
                HandledKey = true;
                m_Input = string.Empty;
            }

            else if (e.KeyChar == (char)Keys.Back)    // Backspace key
            {
                // m_Input is never initialised in this class, so it may still be null when the
                // first key arrives.
                if (!string.IsNullOrEmpty(m_Input))
                    m_Input = m_Input.Remove(m_Input.Length - 1, 1);
            }

            else if (e.KeyChar == (char)Keys.Return)  // Return key
            {
                Tool tool = null;

                if (GetTool(out tool) && tool.IsPointState())
                {
                    PointInfo pi = new PointInfo();
                    Point2D p = null;

                    // Done before ReadPoint so typed decimals match what the parser expects under
                    // the current culture.
                    this.AdjustForDecimalSeparator(ref m_Input);

                    // ReadPoint interprets the buffer relative to m_DownPos and m_CurrentPos. On
                    // failure the buffer is kept and the key is not reported as handled, so the
                    // user can correct it.
                    if (Util.ReadPoint(ref DB, m_Input, out p, m_DownPos, m_CurrentPos, out pi))
                    {
                        // Both coordinates present means an explicit point. Otherwise the input
                        // was a single value, which is treated as a direct distance in pi.X.
                        if (pi.HasX && pi.HasY)
                        {
                            DB.m_CAD.FireOnXY(p.x, p.y); // Fire the OnXY event
                            // If the host has taken over command handling, it receives the event
                            // only, and no point reaches the tool.
                            if (!DB.m_CAD.m_InterceptCommand)
                            {
                                // Entry mode adjustment
                                Point2D p2 = EntryModeAdjustPoint(p, ref DB);
                                OnLButtonDown(p2, ref DB);
                            }
                        }
                        else
                        {
                            DB.m_CAD.FireOnDirectDistance(pi.X); // Fire the OnDirectDistance event
                            if (!DB.m_CAD.m_InterceptCommand)
                            {
                                // The point from ReadPoint is already final, so the snap flag
                                // stops AdjustPoint from snapping or ortho-locking it again.
                                m_IsSnapPoint = true;
                                OnLButtonDown(p, ref DB);
                                m_IsSnapPoint = false;
                            }
                        }
                        HandledKey = true;
                        m_Input = string.Empty;
                    }
                }
            }

            else if (e.KeyChar == ' ')                     // Space
            {
                // A Space with an empty buffer repeats the last tool. Otherwise the space becomes
                // part of the typed text, for example between two coordinates.
                if (m_Input == String.Empty)
                {
                    InvokeTool(ref DB, m_LastToolName);
                    m_Input = string.Empty;
                    HandledKey = true;
                }
                else
                {
                    char c = e.KeyChar;
                    m_Input += c.ToString();
                }
            }

            else if (e.KeyChar >= ' ') // Printable characters
            {
                char c = e.KeyChar;
                m_Input += c.ToString();

                // Decides on the second character. A first character that is a digit or '.' marks
                // numeric input, so the buffer keeps growing. Anything else makes the pair a
                // command, for example "ab" is looked up and the buffer is cleared.
                if (m_Input.Length == 2)
                {
                    if (Char.IsDigit(m_Input[0]) || m_Input[0] == '.')
                    {
                        // Do not clear the input string
                    }
                    else
                    {
                        // Process the command string
                        if (OnVersionMessage(m_Input))
                            return false;

                        // When the host intercepts commands it receives the command ID and no tool
                        // is started here. In that case the key is still reported as not handled.
                        if (InterceptCommand) //dont set this until we test for the version message.
                        {
                            string tmpStr = m_Input;

                            int id = m_CmdMgr.FindIDByCmdName(tmpStr);

                            if (id > 0)
                                FireOnNewCommand(ref DB, id);
                        }
                        else
                        {
                            // An empty name means the pair is not a known command. The buffer is
                            // still cleared below, so the next two keys start a new lookup.
                            string tool_Name = m_CmdMgr.FindToolNameDByCmdName(m_Input);
                            if (tool_Name != "")
                            {
                                InvokeTool(ref DB, tool_Name);
                                HandledKey = true;
                            }
                        }
                        m_Input = string.Empty;
                    }
                }
            }

            // Modifier state is treated as consumed once a key has been processed, so later mouse
            // handling does not see a stale Control or Shift.
            m_UseKeyEvents = false;
            FireOnNewCommandLine(ref DB);
            return HandledKey;
        }

        /// <summary>
        /// KeyUp version of OnKeypress. Unlike that version it does not adjust the decimal
        /// separator, and a Space always repeats the last tool.
        /// </summary>
        public bool OnKeyUp(ref System.Windows.Forms.KeyEventArgs e, ref DBase DB, bool InterceptCommand)
        {
            bool HandledKey = false;

            // All keys should be intercepted if we are in the IsPointState()
            if (e.KeyCode == Keys.Escape)       // Escape key
            {
                AbortTool(ref DB);
                HandledKey = true;
                m_Input = string.Empty;
            }

            else if (e.KeyCode == Keys.Back)    // Backspace key
            {
                if (!string.IsNullOrEmpty(m_Input))
                    m_Input = m_Input.Remove(m_Input.Length - 1, 1);
            }

            else if (e.KeyCode == Keys.Return)  // Return key
            {
                Tool tool = null;

                if (GetTool(out tool) && tool.IsPointState())
                {
                    PointInfo pi = new PointInfo();
                    Point2D p = null;

                    // Same Return handling as OnKeypress, reading m_Input through Util.ReadPoint
                    // against m_DownPos and m_CurrentPos.
                    if (Util.ReadPoint(ref DB, m_Input, out p, m_DownPos, m_CurrentPos, out pi))
                    {
                        if (pi.HasX && pi.HasY)
                        {
                            DB.m_CAD.FireOnXY(p.x, p.y); // Fire the OnXY event
                            if (!DB.m_CAD.m_InterceptCommand)
                            {
                                // Entry mode adjustment
                                Point2D p2 = EntryModeAdjustPoint(p, ref DB);
                                OnLButtonDown(p2, ref DB);
                            }
                        }
                        else
                        {
                            DB.m_CAD.FireOnDirectDistance(pi.X); // Fire the OnDirectDistance event
                            if (!DB.m_CAD.m_InterceptCommand)
                            {
                                m_IsSnapPoint = true;
                                OnLButtonDown(p, ref DB);
                                m_IsSnapPoint = false;
                            }
                        }
                        HandledKey = true;
                        m_Input = string.Empty;
                    }
                }
            }

            else if (e.KeyCode == Keys.Space)   // Space
            {
                InvokeTool(ref DB, m_LastToolName);
                m_Input = string.Empty;
                HandledKey = true;
            }

            else if (e.KeyValue >= ' ')         // Printable characters
            {
                char c;
                // Only keys that GetChar maps to a digit or '.' are added to the buffer; other
                // printable keys are ignored here.
                if (GetChar(ref e, out c))
                {
                    m_Input += c.ToString();

                    // The same two-character rule as OnKeypress, except a leading '.' is not
                    // treated as numeric here and there is no version-message check.
                    if (m_Input.Length == 2)
                    {
                        if (Char.IsDigit(m_Input[0]))
                        {
                            // Do not clear the input string
                        }
                        else
                        {
                            // Process the command string
                            if (InterceptCommand)
                            {
                                string tmpStr = m_Input;
                                int id = m_CmdMgr.FindIDByCmdName(tmpStr);

                                if (id > 0)
                                    FireOnNewCommand(ref DB, id);
                            }
                            else
                            {
                                string tool_Name = m_CmdMgr.FindToolNameDByCmdName(m_Input);
                                if (tool_Name != "")
                                {
                                    InvokeTool(ref DB, tool_Name);
                                    HandledKey = true;
                                }
                            }
                            m_Input = string.Empty;
                        }
                    }
                }
            }

            m_UseKeyEvents = false;
            FireOnNewCommandLine(ref DB);
            return HandledKey;
        }

        /// <summary>
        /// Accepts only "V1" or "v1", the two-character command OnKeypress tests for before any
        /// other lookup. It shows a message box and returns true.
        /// </summary>
        public bool OnVersionMessage(string Input)
        {
            if (Input == "V1" || Input == "v1")
            {
                DateTime d = BuildDate();
                string s = Util.GetOS();
                MessageBox.Show(string.Format("Brewed on date: {0}\n\nOS: {1}", d.ToString(), s));
                return true;
            }
            return false;
        }

        private DateTime BuildDate()
        {
            return new DateTime(2011, 12, 23, 10, 4, 0);   // Brewed on date  see Build_Date.bat
        }

        /// <summary>
        /// Maps a key event to a numeric character. It returns false for any key other than the
        /// top-row digits, the keypad digits and the keypad decimal point.
        /// </summary>
        public bool GetChar(ref System.Windows.Forms.KeyEventArgs e, out char c)
        {
            // Assigns c first so the out parameter is set on every path, including the false
            // return.
            c = (char)e.KeyValue;

            // Top-row digit key codes equal the character codes '0'..'9', so the cast already
            // gives the right character.
            if (e.KeyCode >= Keys.D0 && e.KeyCode <= Keys.D9)         // Numbers along the top of the keyboard
                c = (char)e.KeyValue;                                 // ('0'-'9')

            else if (e.KeyCode >= Keys.NumPad0 && e.KeyCode <= Keys.NumPad9)
            {
                // Numbers on the numeric keypad ('0'-'9')
                switch (e.KeyCode)
                {
                    // Keypad key codes are not digit characters, so each is mapped explicitly.
                    case Keys.NumPad0: c = '0'; break;
                    case Keys.NumPad1: c = '1'; break;
                    case Keys.NumPad2: c = '2'; break;
                    case Keys.NumPad3: c = '3'; break;
                    case Keys.NumPad4: c = '4'; break;
                    case Keys.NumPad5: c = '5'; break;
                    case Keys.NumPad6: c = '6'; break;
                    case Keys.NumPad7: c = '7'; break;
                    case Keys.NumPad8: c = '8'; break;
                    case Keys.NumPad9: c = '9'; break;
                }
            }

            else if (e.KeyCode == Keys.Decimal)
                c = '.';                                            // Decimal point ('.')

            else return false;

            return true;
        }

        /// <summary>
        /// In relative mode the entered value is an offset from m_DownPos. For example, a base of
        /// (10,5) and an entry of (3,4) give (13,9). Otherwise the entry is used as an absolute
        /// point.
        /// </summary>
        public Point2D EntryModeAdjustPoint(Point2D dp, ref DBase DB)
        {
            // Entry mode adjustment
            Point2D p = new Point2D();
            if (DB.m_Vars.m_RelativeMode)
                p = m_DownPos + dp;
            else
                p = dp;
            return p;
        }

        /// <summary>
        /// Reports Control only while m_UseKeyEvents is set and the stored key event has it. The
        /// same rule holds for IsShiftKey and IsAltKey.
        /// </summary>
        public bool IsControlKey()
        {
            if (m_UseKeyEvents)
            {
                if (m_KeyEvents.Control)
                    return true;
                else
                    return false;
            }
            else
                return false;
        }

        public bool IsShiftKey()
        {
            return (m_UseKeyEvents && m_KeyEvents.Shift);
        }

        public bool IsAltKey()
        {
            return (m_UseKeyEvents && m_KeyEvents.Alt);
        }

        /// <summary>
        /// True whenever the stack holds any tool.
        /// </summary>
        public bool InTool()
        {
            Tool tool = null;
            if (PeekTool(out tool))
                return true;
            return false;
        }

        public bool GetTool(out Tool tool)
        {
            tool = null;
            if (PeekTool(out tool))
                return true;
            return false;
        }

        public bool IsNestednTool()
        {
            Tool tool = null;
            if (PeekTool(out tool))
                return true;
            return false;
        }

        /// <summary>
        /// Passes flag through to the active tool's DoIt and does nothing when no tool is active.
        /// </summary>
        public void DoIt(ref DBase DB, int flag)
        {
            Tool tool = null;
            if (PeekTool(out tool))
                tool.DoIt(ref DB, flag);
        }

        /// <summary>
        /// Resets both stamps to the same moment, so until Stop is called the elapsed time is zero.
        /// A zero gap does not trigger the quarter-second rule in HasMouseMoved.
        /// </summary>
        public void Start()
        {
            m_StartTicks = m_StopTicks = System.DateTime.Now.Ticks;
        }
        public void Stop()
        {
            m_StopTicks = System.DateTime.Now.Ticks;
        }

        public void MouseDown(System.Drawing.Point p)
        {
            m_MouseDown = new System.Drawing.Point(p.X, p.Y);
        }

        public void MouseUp(System.Drawing.Point p)
        {
            m_MouseUp = new System.Drawing.Point(p.X, p.Y);
        }

        // Returns the absolute pixel distance the mouse has travelled since the last mouse down.
        public System.Drawing.Point MouseDelta(System.Drawing.Point p)
        {
            return new System.Drawing.Point(Math.Abs(p.X - m_MouseDown.X), Math.Abs(p.Y - m_MouseDown.Y));
        }

        public bool HasMouseMoved()                                     // Was TempBoolMW
        {
            return HasMouseMoved(m_MousePos);
        }

        /// <summary>
        /// Movement is measured against m_MouseDown and counts when either axis exceeds 10 pixels.
        /// For example, a delta of (12,3) counts, but (10,10) does not.
        /// </summary>
        public bool HasMouseMoved(System.Drawing.Point p)               // Was BoolMW
        {
            // Determines whether the mouse has moved more than 10 pixels
            // since the last mouse down event.

            Boolean IsMoved = false;
            System.Drawing.Point p2 = MouseDelta(p);

            if (p2.X > 10 || p2.Y > 10)
                IsMoved = true;

            // Ticks are converted to seconds; for example, 2,000,000 ticks is 0.2 s.
            long delta = m_StopTicks - m_StartTicks;
            long clocksec = TimeSpan.TicksPerSecond;
            double fsec = delta / (double)clocksec;
            // A press and release under a quarter second apart count as a click even if the
            // pointer slid, so small jitter during a quick click is ignored.
            if (0 < fsec && fsec < 0.25)
                IsMoved = false;

            return IsMoved;
        }

        /// <summary>
        /// Applies snap and ortho to p, delivers it to the top tool, makes it the new m_DownPos,
        /// and then checks whether the tool finished.
        /// </summary>
        public void OnLButtonDown(Point2D p, ref DBase DB)
        {
            Tool tool;
            if (PeekTool(out tool))
            {
                AdjustPoint(ref tool, ref p, ref DB);
                tool.OnLButtonDown(p, ref DB);
                m_DownPos = p;
                ProcessDoneState(tool, ref DB);
            }
            else
            {
                //this happens when in Preview mode and Preview mode might have just been turned off.

                if (!DB.m_Sys.m_PreviewMode)
                {
                    // No tool and not in preview mode: ToolSelect is invoked once and the click
                    // replayed. The guard stops endless recursion if that invocation leaves the
                    // stack empty.
                    if (!m_ToolInvokedSafetyNet)
                    {
                        m_ToolInvokedSafetyNet = true;
                        (this as ToolMgr).InvokeTool(ref DB, "ToolSelect");
                        OnLButtonDown(p, ref DB);
                    }
                    // Cleared after the replay (and also inside it), so the next click with an
                    // empty stack can use the fallback again.
                    m_ToolInvokedSafetyNet = false;
                }
            }
        }

        public void OnLButtonDown(ref DBase DB)
        {
            OnLButtonDown(m_CurrentPos, ref DB);
        }

        /// <summary>
        /// Right-click snaps to the closest object point within a 100-pixel tolerance. If no snap
        /// point is found, nothing happens at all.
        /// </summary>
        public void OnRButtonDown(Point2D p, ref DBase DB)
        {
            Point2D sp;

            ToolSnapClosestPoint tscp = new ToolSnapClosestPoint();
            tscp.m_PixelTol = 100;

            if (tscp.CalcSnapPoint(p, out sp, ref DB))
            {
                m_IsSnapPoint = true;

                Tool tool;
                if (PeekTool(out tool))
                {
                    AdjustPoint(ref tool, ref p, ref DB);
                    // The tool gets the snap point sp, and m_DownPos becomes sp. The snap flag is
                    // set during this, so AdjustPoint returns without changing anything.
                    tool.OnRButtonDown(sp, ref DB);
                    m_DownPos = sp;
                    ProcessDoneState(tool, ref DB);
                }
                else
                {
                    // With no tool, the snapped point goes through the left-click path, including
                    // its ToolSelect fallback.
                    OnLButtonDown(sp, ref DB);
                }
                m_IsSnapPoint = false;
            }
        }
        
        /// <summary>
        /// Acts only when the mouse moved past the drag threshold while the right button was held.
        /// The release point is then snapped and delivered as a left-button release.
        /// </summary>
        public void OnRButtonUp(Point2D p, ref DBase DB)
        {
            Tool tool;
            if (PeekTool(out tool))
            {
                if (HasMouseMoved(m_MouseUp))                           //right mouse button dragged mouse during hold down?
                {
                    Point2D sp;
                    ToolSnapClosestPoint tscp = new ToolSnapClosestPoint();

                    tscp.m_PixelTol = 100;

                    if (tscp.CalcSnapPoint(p, out sp, ref DB))
                    {
                        m_IsSnapPoint = true;
                        OnLButtonUp(sp, ref DB);
                        m_IsSnapPoint = false;
                    }
                }
            }
        }

        public void OnLButtonUp(Point2D p, ref DBase DB)
        {
            Tool tool;
            if (PeekTool(out tool))
            {
                bool b = HasMouseMoved(m_MouseUp);

                // Both operands are evaluated, and b was already computed above. A release reaches
                // the tool if it asks for releases or if the mouse was dragged.
                if (tool.WantLButtonUp() | b)
                {
                    AdjustPoint(ref tool, ref p, ref DB);
                    tool.OnLButtonUp(p, ref DB);
                    m_DownPos = p;
                    ProcessDoneState(tool, ref DB);
                }
            }
        }

        /// <summary>
        /// Updates the active tool with an ortho-adjusted position; no snapping is done on moves.
        /// Returns whether the tool has a rubber-band figure to redraw, and false when no tool is
        /// active.
        /// </summary>
        public bool OnMouseMove(Point2D p, ref DBase DB)
        {
            Tool tool;
            if (PeekTool(out tool))
            {
                string toolMessage = tool.GetToolMessage();

                // Compares the tool's prompt with the last one announced, so the host is told only
                // when the text changes, not on every move.
                if (m_FiredMessageString != toolMessage)
                {
                    FireOnNewMessage(ref DB);
                    m_FiredMessageString = toolMessage;
                }

                AdjustPointNoSnap(ref tool, ref p, ref DB);
                tool.OnMouseMove(p, ref DB);
                m_CurrentPos = p;
                if (tool.HasRubber())
                    return true;
                else
                    return false;
            }
            return false;
        }

        /// <summary>
        /// Asks the active tool to complete and then runs the usual done-state check, which pops it
        /// if it reports done.
        /// </summary>
        public void OnComplete(ref DBase DB)
        {
            Tool tool;
            if (PeekTool(out tool))
            {
                tool.Complete(ref DB);
                ProcessDoneState(tool, ref DB);
            }
        }

        /// <summary>
        /// If OnAbort returns false the tool is not aborted. ProcessDoneState then finds it neither
        /// done nor aborted and leaves it on the stack.
        /// </summary>
        public void AbortTool(ref DBase DB)
        {
            Tool tool;
            if (PeekTool(out tool))
            {
                // Allow the tool to process the Abort method first it may have to
                // do some cleanup. The tool may not get aborted if the OnAbort
                // is overridden and returns false.
                if (tool.OnAbort(ref DB))
                    tool.Abort(ref DB);
                ProcessDoneState(tool, ref DB);
            }
        }

        /// <summary>
        /// Lets the tool handle a close request, then forces completion and the done-state check.
        /// </summary>
        public void OnClose(ref DBase DB)
        {
            Tool tool;
            if (PeekTool(out tool))
            {
                tool.OnClose(ref DB);
                tool.Complete(ref DB);
                ProcessDoneState(tool, ref DB);
            }
        }

        /// <summary>
        /// Returns the active tool's prompt followed by the typed buffer. With no tool it returns
        /// just the buffer, and a null buffer appends nothing.
        /// </summary>
        public string GetCurrentToolMessage(ref DBase DB)
        {
            string s = "";
            Tool tool;
            if (PeekTool(out tool))
                s = tool.GetToolMessage();
            s += m_Input;
            return s;
        }

        public void ZoomInTool(ref DBase DB)
        {
            SaveCurrentZoom(ref DB);
            // 0.8 and 1.25 are reciprocals (0.8 × 1.25 = 1), so zooming in and then out gives the
            // same scale factor back.
            DB.m_Pipeline.ScaleView(0.8);
        }

        public void ZoomOutTool(ref DBase DB)
        {
            SaveCurrentZoom(ref DB);
            DB.m_Pipeline.ScaleView(1.25);
        }

        /// <summary>
        /// Scales by 1.0 and does not save a previous zoom, so ZoomPreviousTool is unaffected.
        /// </summary>
        public void ZoomRedrawTool(ref DBase DB)
        {
            DB.m_Pipeline.ScaleView(1.0);
        }

        // This is the opposite of undo's in CAD programs.
        // By reapplying the previous zoom, in this way, the user can see the effect of his last action.

        // It might be convenient for the user guide illustrations if ToolZoomIn etc. reset are undoable.
        // But that would be unreliable, you could undo twice and mess things up I think.
        // And, would we re-undo? What a mess.

        public void ZoomPreviousTool(ref DBase DB)
        {
            // Swaps the saved window with the current one, so calling this twice in a row returns
            // to where it started.
            BRect2D tmp = DB.m_Pipeline.GetWorldWindow();
            DB.m_Pipeline.SetWorldWindow(m_PrevZoom);
            m_PrevZoom = tmp;
        }

        public void ZoomAllTool(ref DBase DB)
        {
            SaveCurrentZoom(ref DB);

            // With an empty drawing, only the current window is saved and the view is left
            // unchanged.
            if (DB.GetCount() > 0)
            {
                double dh = Math.Abs(DB.m_Pipeline.iwll.x - DB.m_Pipeline.iwur.x);
                double dv = Math.Abs(DB.m_Pipeline.iwll.y - DB.m_Pipeline.iwur.y);

                BRect2D r = DB.ComputeBounds();
                // Expands the drawing bounds by the factor 1.075 so entities at the edge are not
                // drawn against the window border.
                r.Expand(1.075);

                Point2D pmin = r.Min();
                Point2D pmax = r.Max();


                // Copies of the current iwll and iwur are passed, and SetWorld2D pairs them with
                // the expanded drawing bounds.
                Point2D new_iwll = new Point2D(DB.m_Pipeline.iwll);
                Point2D new_iwur = new Point2D(DB.m_Pipeline.iwur);

                DB.m_Pipeline.SetWorld2D(new_iwll, new_iwur, pmin, pmax);
            }
        }

        /// <summary>
        /// Called before zoom in, zoom out and zoom all so ZoomPreviousTool can step back.
        /// </summary>
        public void SaveCurrentZoom(ref DBase DB)
        {
            m_PrevZoom = DB.m_Pipeline.GetWorldWindow();
        }

        public void AdjustScrollbars(ref DBase DB, bool ZoomAll)
        {

        }

        public void AdjustScrollThumb(ref DBase DB)
        {

        }

        /// <summary>
        /// Tries snap types in a fixed order: intersection, then closest point within 10 pixels,
        /// then object snap. The first to succeed replaces p and returns true. With no active tool,
        /// or no snap found, p is left unchanged.
        /// </summary>
        public bool AutoSnap(ref Point2D p, ref DBase DB)
        {
            Point2D snap_p = p;

            Tool tool;
            if (!PeekTool(out tool))
                return false;

            ToolSnapIntersection tsi = new ToolSnapIntersection();
            ToolSnapClosestPoint tscp = new ToolSnapClosestPoint();

            ToolSnapObject tso = new ToolSnapObject();


            tscp.m_PixelTol = 10;

            if (tsi.CalcSnapPoint(p, out snap_p, ref DB))
            {
                p = snap_p;
                return true;
            }

            if (tscp.CalcSnapPoint(p, out snap_p, ref DB))
            {
                p = snap_p;
                return true;
            }

            if (tso.CalcSnapPoint(p, out snap_p, ref DB))
            {
                p = snap_p;
                return true;
            }
            return false;
        }

        /// <summary>
        /// Locks p to a horizontal or vertical line through m_DownPos. Holding Control always locks
        /// to the dominant axis; for example, an offset of (5,2) keeps y and moves only x.
        /// </summary>
        public void AdjustForOrtho(ref Point2D p, ref DBase DB)
        {

            if (IsControlKey())
            {
                Point2D u = new Point2D();
                u = p - m_DownPos;
                if (Math.Abs(u.x) > Math.Abs(u.y))
                    p.y = m_DownPos.y;
                else
                    p.x = m_DownPos.x;
            }
            else
            {
                System.Drawing.Point tmpMouseDown = m_MouseDown;
                // Temporarily points m_MouseDown at the screen position of m_DownPos so MouseDelta
                // measures from the last placed point. The saved value is restored at the end.
                m_MouseDown = DB.m_Pipeline.WorldToScreen(m_DownPos);

                // If Ortho mode is On, changes the mouse positions so that rubber band lines are 
                // drawn horizontally or vertically
                System.Drawing.Point p2 = MouseDelta(m_MousePos);

                // stops flicker of the OrthoSnap line
                if (p2.X > 10 || p2.Y > 10)
                {
                    // Locks only when the pointer is close to an axis. A delta of (3,200) gives
                    // max(5, 4) = 5, and 3 < 5, so x is fixed. A delta of (200,8) passes neither
                    // test, so no lock is applied.
                    if (p2.X < Math.Max(5.0, p2.Y / 50.0))
                        p.x = m_DownPos.x;
                    else if (p2.Y < Math.Max(5.0, p2.X / 50.0))
                        p.y = m_DownPos.y;
                }
                m_MouseDown = tmpMouseDown;
            }
        }

        /// <summary>
        /// Snap runs before ortho, so an ortho lock is applied to the snapped point. Points already
        /// flagged as snaps skip both steps.
        /// </summary>
        public void AdjustPoint(ref Tool tool, ref Point2D p, ref DBase DB)
        {
            if (m_IsSnapPoint)    // If this was a snap click do not adjust the point
                return;
            if (tool.IsAutoSnapOkayState())
                AutoSnap(ref p, ref DB);
            if (tool.IsOrthoState())
                AdjustForOrtho(ref p, ref DB);
        }

        /// <summary>
        /// Used for mouse moves: ortho only, no snap lookup.
        /// </summary>
        public void AdjustPointNoSnap(ref Tool tool, ref Point2D p, ref DBase DB)
        {
            if (tool.IsOrthoState())
                AdjustForOrtho(ref p, ref DB);
        }

        /// <summary>
        /// Builds the tool by reflection from its type name and adds it like any other tool.
        /// Excluding "ToolSelect" from m_LastToolName keeps the click fallback in OnLButtonDown
        /// from replacing the tool that Space repeats.
        /// </summary>
        public bool InvokeTool(ref DBase DB, string ToolName)
        {
            // This is for hot key access so that ToolZoomIn and ToolZoomOut
            // could be repeated
            if (ToolName != "ToolSelect")
                m_LastToolName = ToolName;

            // The name must be a type in the lorrira namespace of this assembly; an unknown name
            // returns false and leaves the stack unchanged, but m_LastToolName is already set.
            Type type = Type.GetType("lorrira." + ToolName);

            if (type != null)
            {
                // Activator needs a public parameterless constructor. A found type that is not a
                // Tool makes this cast throw, and it is not caught here.
                Tool tool = (Tool)Activator.CreateInstance(type);

                if (tool != null)
                {
                    AddTool(tool, ref DB);
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Creates a ToolUser with StateCount states and always returns true. AddTool can still
        /// drop it in preview mode.
        /// </summary>
        public bool InvokeUserTool(ref DBase DB, int StateCount)
        {
            Tool tool = new ToolUser();
            tool.SetStateCount(StateCount);
            AddTool(tool, ref DB);
            return true;
        }

        public bool SendCommand(ref DBase DB, int CommandID) // link with file clsNat.cs.
        {
            string ToolName = GetToolNameByID(CommandID);

            return InvokeTool(ref DB, ToolName);
        }

        /// <summary>
        /// In the shown switch every ID, 17 or not, yields "ToolZoomAll".
        /// </summary>
        private string GetToolNameByID(int CommandID)
        {
            const int NATIVE_ZOOM_ALL_ID = 17;      // Hardcoded typical Native ZoomAll ID for the default
                                                    // commands located in Carbon\\Config\\Commands.ini

            switch (CommandID)
            {
                     case  NATIVE_ZOOM_ALL_ID:      return "ToolZoomAll";

                    default: return "ToolZoomAll";
            }
        }

        /// <summary>
        /// Creates a ToolAlign and gives it the four point pairs through SetData. The tool is never
        /// pushed onto the stack, and the method always returns true.
        /// </summary>
        public bool AlignSelected(ref DBase DB, double P0_X, double P0_Y,
                                                double P1_X, double P1_Y,
                                                double P2_X, double P2_Y,
                                                double P3_X, double P3_Y)
        {
            ToolAlign tool = new ToolAlign();
            tool.SetData(ref DB, P0_X, P0_Y, P1_X, P1_Y, P2_X, P2_Y, P3_X, P3_Y);
            return true;
        }

        public bool SymbolCreate(ref DBase DB, string Name, Point2D p)
        {
            // Works like AlignSelected: the tool acts through SetData alone and is never added to
            // the stack.
            ToolSymbolCreate tool = new ToolSymbolCreate();
            bool RetVal = true;
            tool.SetData(ref DB, Name, p, RetVal);
            return true;
        }

        public bool SymbolCreateSorted(ref DBase db, string name, Point2D refPoint, Point2D sortStartPoint, Boolean clockwise, Int32[] layers, out bool sortOK)
        {
            ToolSymbolCreateSorted tool = new ToolSymbolCreateSorted();
            bool retVal = true;
            tool.SetData(ref db, name, refPoint, retVal, sortStartPoint, clockwise, layers);
            // The sort result is read from the tool after SetData and returned separately from the
            // constant true return value.
            sortOK = tool.m_sortOK;
            return true;
        }

        public void SymbolPlace(ref DBase m_DB, string Name, Point2D p)
        {
            ToolSymbol tool = new ToolSymbol();
            tool.SetData(Name, p, ref m_DB);
        }

        /// <summary>
        /// Every setter below applies only to the active tool and does nothing when the stack is
        /// empty.
        /// </summary>
        public void UseToolDialogs(bool bUseDialogs)
        {
            Tool tool = null;
            if (PeekTool(out tool))
                tool.ShowDialog(bUseDialogs);
        }

        public void SetNumCopies(int NumCopies)
        {
            Tool tool = null;
            if (PeekTool(out tool))
                tool.SetNumCopies(NumCopies);
        }

        public void SetScale(double ScaleX, double ScaleY)
        {
            Tool tool = null;
            if (PeekTool(out tool))
                tool.SetScale(ScaleX, ScaleY);
        }

        public void SetRotation(double Ang)
        {
            Tool tool = null;
            if (PeekTool(out tool))
                tool.SetRotation(Ang);
        }

        public void SetMakeCopy(bool makeCopy)
        {
            Tool tool = null;
            if (PeekTool(out tool))
                tool.SetMakeCopy(makeCopy);
        }

        public int IsTool()
        {
            return GetToolID();
        }
        /// <summary>
        /// Returns 0 when no tool is active; IsTool returns the same value.
        /// </summary>
        public int GetToolID()
        {
            int id = 0;

            Tool tool = null;
            if (PeekTool(out tool))
                id = tool.GetID();

            return id;
        }

        /// <summary>
        /// Each rubber-band getter returns null on an empty stack and otherwise asks the top tool.
        /// </summary>
        public EntList GetRubberList()
        {
            if (m_ToolStack.Count == 0)
                return null;

            return ((Tool)m_ToolStack.Peek()).GetRubberList();
        }

        public Matrix GetRubberMatrix()
        {
            if (m_ToolStack.Count == 0)
                return null;

            return ((Tool)m_ToolStack.Peek()).GetRubberMatrix();
        }

        public Entity GetRubberLine()
        {
            if (m_ToolStack.Count == 0)
                return null;

            return ((Tool)m_ToolStack.Peek()).GetRubberLine();
        }

        internal void KillAutoPan()
        {
            // Empties the stack without Terminate or Abort, so the tools that were removed never
            // run their own cleanup.
            m_ToolStack.Clear(); //auto pant will cause a crash on program shut down..
        } 
        //Dirty trick needed to abort the ToolZoomInPan, which is autorecurring.

    }
}
