/*
 * Previews a drawing database in a picture box and prints its selected tiles, one tile per printed
 * page. Load sets defaults and starts a one-shot timer whose tick opens the printer dialog and
 * applies the scale. Every refresh goes through UpdatePreview, which repaints the picture box;
 * Paint passes a PrintVars snapshot to DBPrint.PrintPreview. In pattern mode, mouse events select
 * entities and move, rotate or flip them through matrices applied to m_Selected, while page mode
 * toggles tiles. PrintIt primes the first selected tile, and each PrintPage callback draws that
 * tile and then advances to the next.
 */
using Microsoft.VisualBasic.Devices;
using lorrira;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Threading;
using System.Windows.Forms;

namespace CADEngine.NET
{
	public partial class PrintDlg : Form
	{
		/// <summary>
		/// Initial line-weight index; Load copies it into ComboBox3 and m_BoldFactor only when it
		/// is below the item count, so 0 to 2.
		/// </summary>
		public int m_LineWidth = 1;

		public DBase m_DB;

		public bool m_EnablePrintScale = true;

		/// <summary>
		/// Chooses whether the dialog opens in pattern mode (ComboBox2 index 1) or page mode (index
		/// 0).
		/// </summary>
		public bool m_EnablePieceSelect = true;

		public bool m_EnableTileSelect = true;

		private ContextMenu popupMenu;

		/// <summary>
		/// Re-entrancy guard for UpdatePreview; a nested call beeps instead of repainting.
		/// </summary>
		public bool m_InUpdatePreview;

		/// <summary>
		/// Set true while a drag is moving entities and false on mouse up; handed to the drawing
		/// code through PrintVars.
		/// </summary>
		public bool m_QuickDrawPaper;

		public bool m_AllBlack;

		/// <summary>
		/// Mirrors the ComboBox3 index; SetupVars reads the combo itself rather than this field.
		/// </summary>
		public int m_BoldFactor;

		public PageSetupDialog m_psd;

		/// <summary>
		/// 1, 2 and 4 for full, half and quarter scale, and 0 for fit to paper; 0 puts the dialog
		/// in fit mode, which disables editing.
		/// </summary>
		public double m_ScaleBy;

		/// <summary>
		/// Pages emitted so far in the current job; drives the "n of m" label and the stop test in
		/// PrintPage.
		/// </summary>
		public int m_TileIndex;

		public int m_TileCount;

		/// <summary>
		/// Row and column of the tile being printed, filled by GetRowColByIndex and shown 1-based
		/// in the page label.
		/// </summary>
		public int m_Row;

		public int m_Col;

		public BRect2D m_PageRect;

		public BRect2D m_TileRect;

		public BRect2D m_Extents;

		/// <summary>
		/// Set by AdvanceTile to say whether another selected tile was found.
		/// </summary>
		public bool m_HasMorePages;

		public int m_PageCnt;

		/// <summary>
		/// Replaced by InitPrintDocument after every print attempt, so handlers attached in PrintIt
		/// never pile up on one document.
		/// </summary>
		public PrintDocument printDocument;

		/// <summary>
		/// Page and printer settings carried from a discarded PrintDocument to its replacement.
		/// </summary>
		private PageSettings m_saveDefaultPageSettings;

		private PrinterSettings m_savePrintSettings;

		/// <summary>
		/// Scale combo index to start with; the first timer tick reapplies it after Load has zeroed
		/// m_ScaleBy.
		/// </summary>
		public int m_ScaleType;

		public int m_PrinterPageDelay;

		public string m_PrintHelpFilename;

		/// <summary>
		/// When set, AddFile locks the preview to the view saved in the file and shows the saved
		/// printer notes.
		/// </summary>
		public bool m_Reprint;

		public string m_NoticeString;

		public Point2D m_dpNotice;

		public int m_PrintRefStyle;

		/// <summary>
		/// Refreshed from DefaultPageSettings after the printer dialog and again just before
		/// printing.
		/// </summary>
		public bool m_Landscape;

		/// <summary>
		/// Folder for reprint copies; AddFile defaults it to a "Reprint\" subfolder beside the
		/// first file loaded, and an empty string turns saving off.
		/// </summary>
		public string m_RestorePrintFolder;

		/// <summary>
		/// World point of the last mouse down; during a drag it is moved to each new point so every
		/// move step is incremental.
		/// </summary>
		public Point2D m_dpDown;

		/// <summary>
		/// Screen point of the last mouse down, compared by HasMoved.
		/// </summary>
		public Point m_Down;

		/// <summary>
		/// Both tick fields are set to the same value on mouse down and feed the time window in
		/// HasMoved.
		/// </summary>
		public long m_StartTicks;

		public long m_StopTicks;

		/// <summary>
		/// True once a drag has handed the selection to the move tool; cleared on mouse up.
		/// </summary>
		public bool m_MoveToolInvoked;

		/// <summary>
		/// Shift state at the last button event; holding shift keeps the existing selection when
		/// clicking.
		/// </summary>
		public bool m_ShiftKey;

		/// <summary>
		/// Pattern and page modes are exclusive; SelectPattern always sets one flag as the negation
		/// of the other.
		/// </summary>
		public bool m_PieceSelect;

		public bool m_PageSelect;

		/// <summary>
		/// Set when a print job ends so that the next mouse move refreshes the preview.
		/// </summary>
		public bool m_UpdatePreviewNextMouseMove;

		/// <summary>
		/// Entities captured before a move, rotate or mirror; the transform matrices are applied to
		/// this list.
		/// </summary>
		private EntList m_Selected;

		private Keyboard kb;

		/// <summary>
		/// Decides whether the first timer tick opens the printer dialog.
		/// </summary>
		public bool m_LaunchPrintSetup = true;

		/// <summary>
		/// Printer, paper and orientation text built by PrintMessage and stored in the reprint
		/// file.
		/// </summary>
		public string m_ReprintString = "";

		public bool m_ShowNotice = true;

		private ToolStripComboBox ComboBox1;

		private ToolStripComboBox ComboBox2;

		private ToolStripButton RotateButton;

		private ToolStripButton MirrorXButton;

		private ToolStripButton MirrorYButton;

		private ToolStripButton AllBlackButton;

		private ToolStripSeparator toolStripSeparator1;

		private ToolStripComboBox ComboBox3;

		private ToolStripSeparator toolStripSeparator2;

		private ToolStripButton SetupButton;

		private ToolStripButton CloseButton;

		private PictureBox pictureBox1;

		private ToolStripSeparator toolStripSeparator3;

		private ToolStripButton PrintButton;

		private System.Windows.Forms.Timer timer1;

		private ToolStripButton toolStripButton1;

		private ToolStripButton toolStripButton2;

		private ToolStripSeparator toolStripSeparator6;

		private ToolStripSeparator toolStripSeparator5;

		private ToolStripSeparator toolStripSeparator4;

		private ToolStripSeparator toolStripSeparator7;

		/// <summary>
		/// Keeps at most one help window open; a new request closes the old one.
		/// </summary>
		private HelpDlg m_HelpDlg;

		/// <summary>
		/// Set by CancelPrint and copied into e.Cancel on each printed page.
		/// </summary>
		private bool m_CancelPrint;

		/// <summary>
		/// Whether the mouse went down inside the selection extents; this decides between dragging
		/// the selection and reselecting.
		/// </summary>
		public bool m_ClickInsideSelectionBounds;

		/// <summary>
		/// Index of the current selected tile, passed by ref to GetNextSelectedTile; -1 means no
		/// tile remains.
		/// </summary>
		public int m_CurrentSelectedIndex = -1;

		private IContainer components;

		private ToolStrip toolStrip1;

		public PrintDlg()
		{
			this.InitializeComponent();
		}

		/// <summary>
		/// Setting combo indices raises their SelectedIndexChanged handlers, so the initial state
		/// is applied and then reset further down.
		/// </summary>
		private void PrintDlg_Load(object sender, EventArgs e)
		{
			this.kb = new Keyboard();
			this.ComboBox1.SelectedIndex = this.m_ScaleType;
			this.ComboBox2.SelectedIndex = 0;
			this.ComboBox3.SelectedIndex = 0;
			this.AllBlackButton.Checked = this.m_AllBlack;
			// ComboBox3 has three entries, so a width of 3 or more leaves the weight at Normal.
			if (this.m_LineWidth < this.ComboBox3.Items.Count)
			{
				this.ComboBox3.SelectedIndex = this.m_BoldFactor = this.m_LineWidth;
			}
			this.m_Landscape = false;
			// Zeroing the scale puts the dialog in fit mode until the timer tick calls UpdateScale
			// with m_ScaleType.
			this.m_ScaleBy = 0.0;
			this.m_TileIndex = this.m_TileCount = this.m_Row = this.m_Col = 0;
			this.m_HasMorePages = false;
			this.m_MoveToolInvoked = false;
			this.m_PieceSelect = false;
			this.m_PageSelect = !this.m_PieceSelect;
			// The document must exist before the timer tick, because OnPageSetup and Paint both
			// use it.
			this.InitPrintDocument();
			this.m_psd = new PageSetupDialog
			{
				AllowPrinter = true
			};
			if (this.m_DB == null)
			{
				this.m_DB = new DBase();
			}
			// Replaces the earlier index of 0; a change to 1 raises the handler, which calls
			// SelectPattern to set the mode flags.
			this.ComboBox2.SelectedIndex = (this.m_EnablePieceSelect ? 1 : 0);
			// One-shot 250 ms timer, so the printer dialog opens after Load has returned rather
			// than inside it.
			this.timer1.Enabled = true;
			// m_ScaleBy is 0 at this point, so the editing controls start disabled.
			this.GrayControls();
			// The menu is rebuilt on every Popup and emptied on Collapse, so its check marks
			// always follow the current state.
			this.popupMenu = new ContextMenu();
			this.popupMenu.Popup += new EventHandler(this.PopupMenu_Popup);
			this.popupMenu.Collapse += new EventHandler(this.PopupMenu_Collapse);
			this.pictureBox1.ContextMenu = this.popupMenu;
			base.WindowState = FormWindowState.Normal;
		}

		private void PopupMenu_Collapse(object sender, EventArgs e)
		{
			this.popupMenu.MenuItems.Clear();
		}

		private void PopupMenu_Popup(object sender, EventArgs e)
		{
			this.CreatePopup(ref this.popupMenu);
		}

		/// <summary>
		/// The item texts must match the strings tested in Item_Click exactly, or the click does
		/// nothing apart from a refresh.
		/// </summary>
		private void CreatePopup(ref ContextMenu popupMenu)
		{
			System.Windows.Forms.MenuItem menuItem = new System.Windows.Forms.MenuItem
			{
				Text = "Scale"
			};
			menuItem.MenuItems.Add(this.NewItem("Full Scale", this.ComboBox1.SelectedIndex == 0));
			menuItem.MenuItems.Add(this.NewItem("Half Scale", this.ComboBox1.SelectedIndex == 1));
			menuItem.MenuItems.Add(this.NewItem("Quarter Scale", this.ComboBox1.SelectedIndex == 2));
			menuItem.MenuItems.Add(this.NewItem("Fit to Paper", this.ComboBox1.SelectedIndex == 3));
			// Inserted at position 0 so the Scale submenu stays at the top of the menu.
			popupMenu.MenuItems.Add(0, menuItem);
			popupMenu.MenuItems.Add(this.NewSep());
			popupMenu.MenuItems.Add(this.NewItem("Select Page", this.m_PageSelect));
			popupMenu.MenuItems.Add(this.NewItem("Select Pattern", this.m_PieceSelect));
			popupMenu.MenuItems.Add(this.NewSep());
			popupMenu.MenuItems.Add(this.NewItem("Rotate 90°", false));
			popupMenu.MenuItems.Add(this.NewItem("Flip Vert", false));
			popupMenu.MenuItems.Add(this.NewItem("Flip Horz", false));
			popupMenu.MenuItems.Add(this.NewSep());
			popupMenu.MenuItems.Add(this.NewItem("All Black", this.AllBlackButton.Checked));
			popupMenu.MenuItems.Add(this.NewSep());
			popupMenu.MenuItems.Add(this.NewItem("Select All", false));
			popupMenu.MenuItems.Add(this.NewItem("Deselect All", false));
			popupMenu.MenuItems.Add(this.NewItem("Reverse Selection", false));
		}

		private System.Windows.Forms.MenuItem NewSep()
		{
			return new System.Windows.Forms.MenuItem
			{
				Text = "-"
			};
		}

		private System.Windows.Forms.MenuItem NewItem(string text, bool Checked)
		{
			System.Windows.Forms.MenuItem menuItem = new System.Windows.Forms.MenuItem
			{
				Text = text,
				Checked = Checked
			};
			menuItem.Click += new EventHandler(this.Item_Click);
			return menuItem;
		}

		/// <summary>
		/// Setting ComboBox1.SelectedIndex raises its change handler, which runs UpdateScale.
		/// </summary>
		private void Item_Click(object sender, EventArgs e)
		{
			string text = ((System.Windows.Forms.MenuItem)sender).Text;
			if (text == "Full Scale")
			{
				this.ComboBox1.SelectedIndex = 0;
			}
			else if (text == "Half Scale")
			{
				this.ComboBox1.SelectedIndex = 1;
			}
			else if (text == "Quarter Scale")
			{
				this.ComboBox1.SelectedIndex = 2;
			}
			else if (text == "Fit to Paper")
			{
				this.ComboBox1.SelectedIndex = 3;
			}
			else if (text == "Select Page")
			{
				this.ComboBox2.SelectedIndex = 0;
				// Called directly as well, so the mode flags update even when the index was
				// already set and no change event fires.
				this.SelectPattern();
			}
			else if (text == "Select Pattern")
			{
				this.ComboBox2.SelectedIndex = 1;
				this.SelectPattern();
			}
			else if (text == "Rotate 90°")
			{
				this.DoRotate90();
			}
			else if (text == "Flip Vert")
			{
				this.DoMirrorX();
			}
			else if (text == "Flip Horz")
			{
				this.DoMirrorY();
			}
			else if (text == "All Black")
			{
				// Setting Checked does not raise Click, so the UpdatePreview at the end of this
				// method does the refresh.
				this.AllBlackButton.Checked = !this.AllBlackButton.Checked;
			}
			else if (text == "Select All")
			{
				this.m_DB.m_TileMgr.SelectAll();
			}
			else if (text == "Deselect All")
			{
				this.m_DB.m_TileMgr.DeSelectAll();
			}
			else if (text == "Reverse Selection")
			{
				this.m_DB.m_TileMgr.ReverseSelection();
			}
			this.UpdatePreview();
		}

		/// <summary>
		/// Keeps the chosen page and printer settings while dropping the old document together with
		/// its PrintPage and EndPrint handlers.
		/// </summary>
		private void InitPrintDocument()
		{
			if (this.printDocument != null)
			{
				this.m_saveDefaultPageSettings = this.printDocument.DefaultPageSettings;
				this.m_savePrintSettings = this.printDocument.PrinterSettings;
				this.printDocument = null;
			}
			this.printDocument = new PrintDocument();
			if (this.m_saveDefaultPageSettings != null)
			{
				this.printDocument.DefaultPageSettings = this.m_saveDefaultPageSettings;
			}
			if (this.m_savePrintSettings != null)
			{
				this.printDocument.PrinterSettings = this.m_savePrintSettings;
			}
		}

		/// <summary>
		/// Disables itself first, so this runs once.
		/// </summary>
		private void Timer1_Tick(object sender, EventArgs e)
		{
			this.timer1.Enabled = false;
			if (this.m_LaunchPrintSetup)
			{
				this.OnPageSetup();
			}
			this.UpdateScale(this.m_ScaleType);
		}

		/// <summary>
		/// Invalidate followed by Update forces a synchronous repaint; the title then shows the
		/// printer name and the number of tiles that will print.
		/// </summary>
		public void UpdatePreview()
		{
			if (!this.m_InUpdatePreview)
			{
				this.m_InUpdatePreview = true;
				this.pictureBox1.Invalidate();
				this.pictureBox1.Update();
				if (this.printDocument != null)
				{
					this.Text = string.Format("Print (v7c)  /  {0}  /  {1} pages will print", this.printDocument.PrinterSettings.PrinterName, this.m_DB.m_TileMgr.GetPrintTileCount());
				}
			}
			else
			{
				Util.MessageBeep();
			}
			this.m_InUpdatePreview = false;
		}

		/// <summary>
		/// A reloaded database keeps the layer manager and layer-display setting of the previous
		/// one.
		/// </summary>
		public void AddFile(string Name)
		{
			if (this.m_DB == null)
			{
				this.m_DB = new DBase();
			}
			else
			{
				DBase dBase = new DBase(this.m_DB.m_LayerMgr, this.m_DB.m_LayerDisplayInSymDefs);
				this.m_DB = dBase;
			}
			this.m_DB.m_ToolMgr.m_InPrint = true;
			this.m_DB.SetDrawingName(Name);
			LASFormat.LoadLAS(ref this.m_DB, Name, false);
			if (this.m_RestorePrintFolder == null)
			{
				this.m_RestorePrintFolder = Util.JustPath(Name) + "Reprint\\";
			}
			// A reprint shows the view saved with the file instead of the drawing bounds.
			if (this.m_Reprint && !this.m_DB.m_brView.IsZero())
			{
				this.m_DB.m_PrintPreviewLockedExtents = new BRect2D(this.m_DB.m_brView);
				this.m_DB.m_UsePrintPreviewLockedExtents = true;
			}
			if (this.m_Reprint && !string.IsNullOrEmpty(this.m_DB.m_ReprintString))
			{
				MessageBox.Show("Reprinting - Remember to set your printer to the following:\n\n" + this.m_DB.m_ReprintString);
			}
		}

		private void CloseButton_Click(object sender, EventArgs e)
		{
			// The reprint copy is written before the form closes.
			this.SaveReprintFile(ref this.m_DB);
			base.Close();
		}

		/// <summary>
		/// Tiles are reset whatever the dialog returns, since the printer or paper may have
		/// changed.
		/// </summary>
		public void OnPageSetup()
		{
			PrintDialog printDialog = new PrintDialog
			{
				Document = this.printDocument
			};
			printDialog.ShowDialog(this);
			this.m_DB.ResetTiles();
			this.m_Landscape = this.printDocument.DefaultPageSettings.Landscape;
			this.UpdatePreview();
		}

		private void SetupButton_Click(object sender, EventArgs e)
		{
			this.OnPageSetup();
		}

		private void AllBlackButton_Click(object sender, EventArgs e)
		{
			this.UpdatePreview();
		}

		/// <summary>
		/// The area is divided by 100 for display; for example 800 by 1050 shows as "8.00 x 10.50".
		/// The reprint text is built even when the user answers No.
		/// </summary>
		private bool PrintMessage(ref PrintDocument printDocument)
		{
			RectangleF printableArea = DBPrint.GetPrintableArea(ref printDocument, this.m_Landscape);
			string fileName = System.IO.Path.GetFileName(this.m_DB.GetDrawingName());
			bool flag = MessageBox.Show(string.Format("Drawing: {0}\n\nPrinter: {1}\nPages: {2}\nPage Area: {3}\n\nContinue Print?", new object[]
			{
				fileName,
				printDocument.PrinterSettings.PrinterName,
				this.m_DB.m_TileMgr.GetPrintTileCount(),
				string.Format("{0:0.00} x {1:0.00}", printableArea.Width / 100.0, printableArea.Height / 100.0)
			}), "Start Print", MessageBoxButtons.YesNo) == DialogResult.Yes;
			this.m_ReprintString = string.Format("Printer: {0}\nPaper: {1}\nOrientation: {2}", printDocument.PrinterSettings.PrinterName, string.Format("{0} {1:0.00} x {2:0.00}", new object[]
			{
				printDocument.PrinterSettings.DefaultPageSettings.PaperSize.PaperName,
				printableArea.Width / 100.0,
				printableArea.Height / 100.0
			}), this.m_Landscape ? "Landscape" : "Portrait");
			return flag;
		}

		private void StartProgressBar()
		{
		}

		private void IncProgressBar()
		{
		}

		/// <summary>
		/// The preview is not refreshed here; the next mouse move does it.
		/// </summary>
		private void StopProgress(bool Canceled)
		{
			this.m_UpdatePreviewNextMouseMove = true;
		}

		public void CancelPrint()
		{
			this.m_CancelPrint = true;
		}

		private void PrintButton_Click(object sender, EventArgs e)
		{
			this.PrintIt();
		}

		/// <summary>
		/// Printing goes through only after OK in the printer dialog and Yes in the confirmation;
		/// either way a fresh document replaces the current one.
		/// </summary>
		private void PrintIt()
		{
			this.m_CancelPrint = false;
			// Clearing the selection keeps selection highlighting out of the printed pages.
			this.m_DB.m_SelMgr.ClearSelection(ref this.m_DB);
			this.printDocument.PrintPage += new PrintPageEventHandler(this.PrintDocument_PrintPage);
			this.printDocument.EndPrint += new PrintEventHandler(this.PrintDocument_EndPrint);
			PrintController printController = new StandardPrintController();
			this.printDocument.PrintController = printController;
			PrintDialog printDialog = new PrintDialog();
			printDialog.Document = this.printDocument;
			bool flag = false;
			if (printDialog.ShowDialog(this) == DialogResult.OK && this.PrintMessage(ref this.printDocument))
			{
				flag = true;
				this.m_PageRect = new BRect2D();
				// Scaled extents are used only to size the page rectangle; the bounds are then
				// reloaded unscaled so the tile sits at the drawing's lower-left corner with the
				// page's width and height.
				this.m_Extents = this.m_DB.GetBounds();
				DBPrint.ScaleWorldExtents(ref this.m_Extents, this.m_ScaleBy);
				this.m_Landscape = this.printDocument.DefaultPageSettings.Landscape;
				RectangleF printableArea = DBPrint.GetPrintableArea(ref this.printDocument, this.m_Landscape);
				this.m_PageRect = DBPrint.GetPrintRect(Math2D.RectangleFToRectangle(printableArea), this.m_Extents, this.m_ScaleBy);
				this.m_Extents = this.m_DB.GetBounds();
				this.m_TileRect = new BRect2D(this.m_Extents.LL(), new Point2D(this.m_Extents.Left() + this.m_PageRect.Width(), this.m_Extents.Bottom() + this.m_PageRect.Height()));
				this.m_TileIndex = this.m_Row = this.m_Col = 0;
				this.m_TileCount = this.m_DB.m_TileMgr.GetPrintTileCount();
				this.StartProgressBar();
				this.m_CurrentSelectedIndex = -1;
				// Primes the first selected tile; if none is found the index stays -1 and
				// PrintPage ends the job.
				this.AdvanceTile(ref this.m_CurrentSelectedIndex);
				// With StandardPrintController no status window appears, and Print returns after
				// the last page.
				this.printDocument.Print();
				this.InitPrintDocument();
			}
			if (!flag)
			{
				this.InitPrintDocument();
			}
		}

		private void PrintDocument_EndPrint(object sender, PrintEventArgs e)
		{
			this.StopProgress(this.m_CancelPrint);
		}

		/// <summary>
		/// Prints the tile at m_CurrentSelectedIndex, then advances. With three selected tiles,
		/// m_TileIndex reaches 1, 2 and 3, and at 3 the test 3 &lt; 3 ends the job.
		/// </summary>
		private void PrintDocument_PrintPage(object sender, PrintPageEventArgs e)
		{
			if (this.m_CurrentSelectedIndex == -1)
			{
				e.HasMorePages = false;
			}
			else
			{
				Cursor.Current = Cursors.WaitCursor;
				Graphics graphics = e.Graphics;
				PrintDlg.PrintVars printVars = null;
				this.SetupVars(out printVars);
				bool printMe = true;
				// printMe comes from the tile manager and is passed to DBPrint along with the page
				// label.
				this.m_DB.m_TileMgr.GetRowColByIndex(this.m_CurrentSelectedIndex, ref this.m_Row, ref this.m_Col, ref printMe);
				this.m_TileCount = this.m_DB.m_TileMgr.GetPrintTileCount();
				string fileName = System.IO.Path.GetFileName(this.m_DB.GetDrawingName());
				string page = string.Format("{0} -- Col: {1}  Row: {2} -- {3} of {4}", new object[]
				{
					fileName,
					this.m_Col + 1,
					this.m_Row + 1,
					this.m_TileIndex + 1,
					this.m_TileCount
				});
				printVars.m_PageNumberString = page;
				printVars.m_PrintMe = printMe;
				DBPrint.Print(ref this.m_DB, e, ref printVars, ref graphics);
				this.AdvanceTile(ref this.m_CurrentSelectedIndex);
				this.m_TileIndex++;
				e.HasMorePages = (this.m_HasMorePages && this.m_TileIndex < this.m_TileCount);
				e.Cancel = this.m_CancelPrint;
				// Between pages, UI messages are pumped around a 100 ms pause so a cancel request
				// can be seen.
				if (e.HasMorePages && !this.m_CancelPrint)
				{
					this.IncProgressBar();
					Application.DoEvents();
					Thread.Sleep(100);
					Application.DoEvents();
				}
				else
				{
					Cursor.Current = Cursors.Default;
				}
			}
		}

		/// <summary>
		/// Saves a copy of the drawing into the reprint folder, with its view set to the locked
		/// extents and the reprint notes attached; AddFile reads both back when m_Reprint is set.
		/// </summary>
		private void SaveReprintFile(ref DBase m_DB)
		{
			if (!(this.m_RestorePrintFolder == string.Empty))
			{
				string reprintMetaFilename = m_DB.GetDrawingName();
				string drawingName = this.m_RestorePrintFolder + Util.JustNameExt(reprintMetaFilename);
				Util.CreateFolder(this.m_RestorePrintFolder);
				if (m_DB.m_PrintPreviewLockedExtents.IsEmpty())
				{
					this.SetLockedExtents();
				}
				m_DB.m_brView = m_DB.m_PrintPreviewLockedExtents;
				m_DB.m_ReprintString = this.m_ReprintString;
				LASFormat.SaveLAS(ref m_DB, drawingName);
			}
		}

		/// <summary>
		/// A fresh snapshot for each paint or page; the weight comes straight from ComboBox3.
		/// </summary>
		private void SetupVars(out PrintDlg.PrintVars vars)
		{
			vars = new PrintDlg.PrintVars();
			vars.m_printDocument = this.printDocument;
			vars.m_AllBlack = this.AllBlackButton.Checked;
			vars.m_ScaleBy = this.m_ScaleBy;
			vars.m_TileRect = this.m_TileRect;
			vars.m_PrintRefStyle = this.m_PrintRefStyle;
			vars.m_Landscape = this.m_Landscape;
			vars.m_BoldFactor = this.ComboBox3.SelectedIndex;
			vars.m_QuickDrawPaper = this.m_QuickDrawPaper;
		}

		/// <summary>
		/// index is advanced in place by the tile manager; a null rectangle or -1 means printing
		/// stops.
		/// </summary>
		public void AdvanceTile(ref int index)
		{
			this.m_TileRect = this.m_DB.m_TileMgr.GetNextSelectedTile(ref index);
			if (this.m_TileRect == null || index == -1)
			{
				this.m_HasMorePages = false;
			}
			else
			{
				this.m_HasMorePages = true;
			}
		}

		private void PictureBox1_Paint(object sender, PaintEventArgs e)
		{
			if (this.printDocument != null)
			{
				PrintDlg.PrintVars printVars = null;
				this.SetupVars(out printVars);
				Graphics graphics = e.Graphics;
				// The width uses Right, which is the left offset plus the width.
				Size size = new Size(this.pictureBox1.Right, this.pictureBox1.Bottom - this.pictureBox1.Top);
				DBPrint.PrintPreview(ref this.m_DB, size, ref printVars, ref graphics);
				// The preview reports the tile count it laid out.
				this.m_TileCount = printVars.m_TileCount;
			}
		}

		/// <summary>
		/// Rotates the selected entities 90 degrees about the centre of their extents.
		/// </summary>
		public void DoRotate90()
		{
			double ang = Util.ToRad(90.0);
			if (this.m_DB.m_SelMgr.IsAnythingSelected(ref this.m_DB))
			{
				BRect2D extents = this.m_DB.m_SelMgr.GetExtents(ref this.m_DB);
				this.m_DB.m_SelMgr.GetSelectedList(ref this.m_DB, out this.m_Selected);
				this.UpdateRotateTool(ref this.m_DB, extents.Center(), ang);
			}
		}

		public void DoMirrorX()
		{
			if (this.m_DB.m_SelMgr.IsAnythingSelected(ref this.m_DB))
			{
				double ang = Util.ToRad(90.0);
				BRect2D extents = this.m_DB.m_SelMgr.GetExtents(ref this.m_DB);
				this.m_DB.m_SelMgr.GetSelectedList(ref this.m_DB, out this.m_Selected);
				// Mirrors about a line at 90 degrees through the selection centre; DoMirrorY uses
				// 0 degrees.
				this.UpdateMirrorTool(ref this.m_DB, extents.Center(), ang);
			}
		}

		public void DoMirrorY()
		{
			if (this.m_DB.m_SelMgr.IsAnythingSelected(ref this.m_DB))
			{
				double ang = 0.0;
				BRect2D extents = this.m_DB.m_SelMgr.GetExtents(ref this.m_DB);
				this.m_DB.m_SelMgr.GetSelectedList(ref this.m_DB, out this.m_Selected);
				this.UpdateMirrorTool(ref this.m_DB, extents.Center(), ang);
			}
		}

		private void RotateButton_Click(object sender, EventArgs e)
		{
			this.DoRotate90();
			this.UpdatePreview();
		}

		private void MirrorXButton_Click(object sender, EventArgs e)
		{
			this.DoMirrorX();
			this.UpdatePreview();
		}

		private void MirrorYButton_Click(object sender, EventArgs e)
		{
			this.DoMirrorY();
			this.UpdatePreview();
		}

		public bool InFitMode()
		{
			return this.m_ScaleBy == 0.0;
		}

		/// <summary>
		/// Fit mode disables the transforms and mode choice; Update Preview needs pattern mode as
		/// well.
		/// </summary>
		public void GrayControls()
		{
			bool flag = !this.InFitMode();
			this.RotateButton.Enabled = flag;
			this.MirrorXButton.Enabled = flag;
			this.MirrorYButton.Enabled = flag;
			this.ComboBox2.Enabled = flag;
			this.toolStripButton1.Enabled = (flag && this.m_PieceSelect);
		}

		private void ComboBox1_SelectedIndexChanged(object sender, EventArgs e)
		{
			this.UpdateScale(this.ComboBox1.SelectedIndex);
		}

		/// <summary>
		/// An unknown index leaves the default of 1; every scale change resets tiles before
		/// repainting.
		/// </summary>
		private void UpdateScale(int index)
		{
			this.m_ScaleBy = 1.0;
			if (index == 0)
			{
				this.m_ScaleBy = 1.0;
			}
			else if (index == 1)
			{
				this.m_ScaleBy = 2.0;
			}
			else if (index == 2)
			{
				this.m_ScaleBy = 4.0;
			}
			else if (index == 3)
			{
				this.m_ScaleBy = 0.0;
			}
			this.m_DB.ResetTiles();
			this.GrayControls();
			this.UpdatePreview();
		}

		private void PrintDlg_SizeChanged(object sender, EventArgs e)
		{
			this.UpdatePreview();
		}

		public void OnPageSelect(Point p, bool ShiftKey)
		{
			Point2D dp = new Point2D(this.m_DB.m_Pipeline.ScreenToWorld(p));
			if (this.m_DB.OnTileClick(dp, true))
			{
				this.UpdatePreview();
			}
		}

		/// <summary>
		/// The first call locks the extents to the drawing bounds. Later calls grow the selection
		/// extents by 0.5 and re-lock to the current bounds only if they no longer lie inside the
		/// white area.
		/// </summary>
		private void SetLockedExtents()
		{
			if (!this.m_DB.m_UsePrintPreviewLockedExtents)
			{
				this.m_DB.m_PrintPreviewLockedExtents = this.m_DB.GetBounds();
				this.m_DB.m_UsePrintPreviewLockedExtents = true;
			}
			else
			{
				BRect2D extents = this.m_DB.m_SelMgr.GetExtents(ref this.m_DB);
				if (!extents.IsEmpty())
				{
					extents.Expand(0.5);
					if (!this.m_DB.m_WhiteArea.Inside(ref extents))
					{
						this.m_DB.m_UsePrintPreviewLockedExtents = false;
						this.m_DB.m_PrintPreviewLockedExtents = this.m_DB.GetBounds();
						this.m_DB.m_UsePrintPreviewLockedExtents = true;
						this.UpdatePreview();
					}
				}
			}
		}

		/// <summary>
		/// Pattern mode only; the middle button is kept for page toggling in MouseUp.
		/// </summary>
		private void PictureBox1_MouseDown(object sender, MouseEventArgs e)
		{
			if (!this.InFitMode() && !this.m_PageSelect && e.Button != MouseButtons.Middle)
			{
				this.SetLockedExtents();
				this.m_ShiftKey = this.kb.ShiftKeyDown;
				this.m_Down = e.Location;
				this.m_dpDown = new Point2D(this.m_DB.m_Pipeline.ScreenToWorld(e.Location));
				this.m_StartTicks = (this.m_StopTicks = System.DateTime.Now.Ticks);
				this.m_ClickInsideSelectionBounds = this.m_DB.m_SelMgr.GetExtents(ref this.m_DB).Inside(this.m_dpDown);
			}
		}

		/// <summary>
		/// A middle click or page mode toggles the tile under the cursor. Otherwise a plain click
		/// selects, shift adds to the selection, and the end of a drag re-checks the locked
		/// extents.
		/// </summary>
		private void PictureBox1_MouseUp(object sender, MouseEventArgs e)
		{
			if (!this.InFitMode() && e.Button != MouseButtons.Right)
			{
				this.m_ShiftKey = this.kb.ShiftKeyDown;
				if (this.m_PageSelect || e.Button == MouseButtons.Middle)
				{
					this.OnPageSelect(e.Location, this.m_ShiftKey);
				}
				else
				{
					this.m_QuickDrawPaper = false;
					if (!this.m_MoveToolInvoked)
					{
						Point2D dp = new Point2D(this.m_DB.m_Pipeline.ScreenToWorld(e.Location));
						if (!this.m_ShiftKey)
						{
							this.m_DB.m_SelMgr.ClearSelection(ref this.m_DB);
						}
						this.m_DB.m_SelMgr.SpecialSelectObject(ref this.m_DB, dp.x, dp.y);
						this.UpdatePreview();
					}
					else
					{
						this.UpdatePreview();
						this.m_MoveToolInvoked = false;
						this.SetLockedExtents();
					}
				}
			}
		}

		/// <summary>
		/// A drag starts only with the left button, an existing selection and a move of the
		/// pointer.
		/// </summary>
		private void PictureBox1_MouseMove(object sender, MouseEventArgs e)
		{
			if (this.m_UpdatePreviewNextMouseMove)
			{
				this.m_UpdatePreviewNextMouseMove = false;
				this.UpdatePreview();
			}
			else if (!this.InFitMode() && !this.m_PageSelect)
			{
				new Point2D(this.m_DB.m_Pipeline.ScreenToWorld(e.Location));
				if (e.Button == MouseButtons.Left && this.m_DB.m_SelMgr.IsAnythingSelected(ref this.m_DB) && this.HasMoved(this.m_Down, e.Location))
				{
					if (!this.m_MoveToolInvoked)
					{
						if (!this.m_ClickInsideSelectionBounds && this.m_DB.m_SelMgr.IsAnythingSelected(ref this.m_DB))
						{
							// A press outside the selection first reselects under the pointer by
							// replaying mouse up and mouse down.
							this.PictureBox1_MouseUp(sender, e);
							this.PictureBox1_MouseDown(sender, e);
						}
						else
						{
							this.m_DB.m_SelMgr.GetSelectedList(ref this.m_DB, out this.m_Selected);
							this.m_DB.m_ToolMgr.OnLButtonDown(this.m_dpDown, ref this.m_DB);
							this.m_MoveToolInvoked = true;
						}
					}
					else
					{
						this.UpdateMoveTool(ref this.m_DB, e.Location);
						this.UpdatePreview();
						this.m_QuickDrawPaper = true;
					}
				}
			}
		}

		/// <summary>
		/// More than 1 pixel on either axis counts as a move, so (2, 0) does and (1, 1) does not.
		/// An elapsed time strictly between 0 and 0.25 s cancels it, while 0 ticks leaves the
		/// distance test alone to decide.
		/// </summary>
		public bool HasMoved(Point MouseDown, Point p)
		{
			Point point = new Point(System.Math.Abs(p.X - MouseDown.X), System.Math.Abs(p.Y - MouseDown.Y));
			bool flag = point.X > 1 || point.Y > 1;
			long num = this.m_StopTicks - this.m_StartTicks;
			long num2 = 10000000L;
			double num3 = (double)num / (double)num2;
			if (num3 > 0.0 && num3 < 0.25)
			{
				flag = false;
			}
			return flag;
		}

		/// <summary>
		/// Translates the selection by the world delta since the last point, then stores the new
		/// point.
		/// </summary>
		public void UpdateMoveTool(ref DBase DB, Point p)
		{
			Point2D point2D = new Point2D(this.m_DB.m_Pipeline.ScreenToWorld(p));
			Point2D lhs = point2D;
			point2D -= this.m_dpDown;
			this.m_dpDown = lhs;
			Matrix matrix = new Matrix();
			matrix.ConcatTranslation(point2D);
			this.m_Selected.ApplyMatrix(ref matrix);
		}

		/// <summary>
		/// Translates to the origin, rotates and translates back, so the rotation turns about
		/// dpRef.
		/// </summary>
		public void UpdateRotateTool(ref DBase DB, Point2D dpRef, double ang)
		{
			Matrix matrix = new Matrix();
			matrix.ConcatTranslation(-dpRef);
			matrix.ConcatRotation(ang);
			matrix.ConcatTranslation(dpRef);
			this.m_Selected.ApplyMatrix(ref matrix);
		}

		/// <summary>
		/// Composed as translate to the origin, rotate by -Ang, negate y, rotate by Ang and
		/// translate back.
		/// </summary>
		public void UpdateMirrorTool(ref DBase DB, Point2D dpRef, double Ang)
		{
			Matrix matrix = new Matrix();
			matrix.ConcatTranslation(-dpRef);
			matrix.ConcatRotation(-Ang);
			matrix.ConcatScale(1.0, -1.0);
			matrix.ConcatRotation(Ang);
			matrix.ConcatTranslation(dpRef);
			this.m_Selected.ApplyMatrix(ref matrix);
		}

		private void ComboBox2_SelectedIndexChanged(object sender, EventArgs e)
		{
			this.SelectPattern();
		}

		/// <summary>
		/// Index 1 is pattern mode, and only pattern mode enables Update Preview.
		/// </summary>
		private void SelectPattern()
		{
			this.m_PieceSelect = (this.ComboBox2.SelectedIndex == 1);
			this.m_PageSelect = !this.m_PieceSelect;
			this.toolStripButton1.Enabled = this.m_PieceSelect;
			this.UpdatePreview();
		}

		/// <summary>
		/// Resets the tiles and re-locks the preview extents to the current bounds.
		/// </summary>
		private void Update_Click(object sender, EventArgs e)
		{
			this.m_DB.ResetTiles();
			this.m_DB.m_UsePrintPreviewLockedExtents = false;
			this.m_DB.m_PrintPreviewLockedExtents = this.m_DB.GetBounds();
			this.m_DB.m_UsePrintPreviewLockedExtents = true;
			this.UpdatePreview();
		}

		private void HelpButton_Click(object sender, EventArgs e)
		{
			if (this.m_HelpDlg != null)
			{
				this.m_HelpDlg.Close();
				this.m_HelpDlg = null;
			}
			if (this.m_HelpDlg == null)
			{
				this.m_HelpDlg = new HelpDlg();
				this.m_HelpDlg.DoIt(this.m_PrintHelpFilename);
				this.m_HelpDlg.Show();
			}
		}

		private void ComboBox3_SelectedIndexChanged(object sender, EventArgs e)
		{
			this.m_BoldFactor = this.ComboBox3.SelectedIndex;
			this.UpdatePreview();
		}

		/// <summary>
		/// Settings bundle passed by ref to the DBPrint preview and print calls; PrintPreview
		/// writes m_TileCount back into it.
		/// </summary>
		public class PrintVars
		{
			public PrintDocument m_printDocument;

			public BRect2D m_TileRect;

			public bool m_AllBlack;

			public int m_BoldFactor;

			public double m_ScaleBy;

			public string m_PageNumberString;

			public bool m_PrintMe;

			public int m_Rows;

			public int m_TileCount;

			public int m_PrintRefStyle;

			public bool m_Landscape;

			public bool m_QuickDrawPaper;
		}
	}
}
