/*
 * Shows a dialog that lists the entities of a CAD entity list, or the names of symbol definitions,
 * and shows the properties of the entity picked. Four radio buttons choose the view, and each
 * checked change rebuilds the list through Reload. Each entity line starts with its position in
 * the list, which the selection handler parses back to fetch the entity, show its properties and
 * select it in the CAD control. The four public references must be assigned before the form loads.
 * A button clears the database and closes the form.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace CADEngine.NET
{
    #region ** Class ObjectInfo **
    public class ObjectInfo : Form
    {
        /// <summary>
        /// Indexed by the same position that prefixes each list line, so the lookups in
        /// DisplayProps depend on the order of this list.
        /// </summary>
        public lorrira.EntList m_eList;
        public lorrira.SymDefs m_SymDefs;
        public lorrira.DBase m_DB;
        public CADControl m_CAD;

        private IContainer components;
        private ListBox listBox1;
        private GroupBox groupBox1;
        private RadioButton radioButton1;
        private RadioButton radioButton2;
        private RadioButton radioButton3;
        private RichTextBox richTextBox1;
        private RadioButton radioButton4;
        private Button button1;

        public ObjectInfo()
        {
            InitializeComponent();
        }

        private void ObjectInfo_Load(object sender, EventArgs eArgs)
        {
            // Setting Checked raises the matching CheckedChanged handler, which may reload
            // already; the explicit Reload keeps the list filled even if no handler ran.
            bool B = m_CAD.IsAnythingSelected();
            radioButton1.Checked = !B;
            radioButton2.Checked = false;
            radioButton3.Checked = false;
            radioButton4.Checked = B;
            Reload();
        }

        public void Reload()
        {
            listBox1.Items.Clear();
            if (!radioButton3.Checked)
            {
                int CNT = 0;
                // CNT counts every entity, skipped ones included, so the prefix stays the entity's
                // index in m_eList; with entity 0 erased and DBase mode off, the first line reads
                // "1:Line : /U:...".
                foreach (lorrira.Entity E in m_eList)
                {
                    // Erased entities appear only in DBase mode; Selected mode then also drops
                    // unselected ones.
                    if((!E.IsErased()) || (E.IsErased() && radioButton2.Checked))
                    {
                        string nameE = GetEntityName(E);
                        string propE = GetShortProps(E);
                        if(!radioButton4.Checked || E.IsSelected())
                            listBox1.Items.Add(string.Format("{2}:{0} : {1}", nameE, propE,CNT));
                    }
                    CNT++;
                }
            }
            else
            {
                for (int i = 0; i < m_SymDefs.Count; i++)
                {
                    lorrira.EntList SL = m_SymDefs[i];
                    // Definition names carry no index prefix, so the selection handler has no
                    // position to parse from them.
                    listBox1.Items.Add(string.Format("{0}", SL.m_Name));
                }
            }
        }

        #region ** Short Properties  **
        public string GetEntityName(lorrira.Entity e)
        {
            // Kinds outside this switch give an empty name, leaving the line as "3: : /U:...".
            string val = "";
            switch (e.GetKind())
            {
                case lorrira.eGType.kAC3DLINE:
                    val = "Line";
                    break;
                case lorrira.eGType.kAC3DARC:
                    val = "Arc";
                    break;
                case lorrira.eGType.kAC3DCIRCLE:
                    val = "Circle";
                    break;
                case lorrira.eGType.kAC3DPOINT:
                    val = "Point";
                    break;
                case lorrira.eGType.kAC3DINSERT:
                    val = "Symbol: " + ((lorrira.Insert2D)e).GetName();
                    break;
            }
            return val;
        }

        public string GetShortProps(lorrira.Entity e)
        {
            string val = "";
            if (e.IsErased())
            {
                val += "/ERASED";
            }
            if (e.IsSelected())
            {
                val += "/SELECTED";
            }
            // An erased, selected entity with undo level 2, undo group 1 and redo group 0 gives
            // "/ERASED/SELECTED/U:2/UG:1/RG:0".
            return string.Format("{0}/U:{1}/UG:{2}/RG:{3}", val, e.GetUndoLevel(), e.GetUndoGroup(), e.GetRedoGroup());
        }
        #endregion

        /// <summary>
        /// Unchecking a radio button also raises CheckedChanged, so only the newly checked one
        /// reloads, once per switch.
        /// </summary>
        private void radioButton1_CheckedChanged(object sender, EventArgs e)
        {
            if (radioButton1.Checked)
                Reload();
        }

        private void radioButton2_CheckedChanged(object sender, EventArgs e)
        {
            if (radioButton2.Checked)
                Reload();
        }

        private void radioButton3_CheckedChanged(object sender, EventArgs e)
        {
            if (radioButton3.Checked)
                Reload();
        }

        private void radioButton4_CheckedChanged(object sender, EventArgs e)
        {
            if (radioButton4.Checked)
                Reload();
        }

        private void listBox1_SelectedIndexChanged(object sender, EventArgs e)
        {
            int NAN;
            // Element 0 of the split is the index before the first colon; the colons inside the
            // property text that follows are ignored.
            if (listBox1.SelectedItem != null && int.TryParse(listBox1.SelectedItem.ToString().Split(':')[0],out NAN))
            {
                int Handle = NAN;
                DisplayProps(Handle);
                // The database selection is cleared first, so only the picked entity ends up
                // selected in the view.
                m_DB.m_SelMgr.ClearSelection(ref m_DB);
                m_CAD.SetSelected(Handle, true);
                m_CAD.Refresh();
            }
        }

        public void DisplayProps(int Handle)
        {
            string V = "";
            // The number parsed from the list line is used directly as the index into m_eList.
            lorrira.Entity e = m_eList[Handle];
            switch (e.GetKind())
            {
                case lorrira.eGType.kAC3DLINE:
                case lorrira.eGType.kAC3DCIRCLE:
                case lorrira.eGType.kAC3DARC:
                case lorrira.eGType.kAC3DPOINT:
                    V = string.Format("Layer:{0}/Color:{1}/Width{2}/LType:{3}\n",
                        e.GetLayer(), e.GetColor(), e.GetWidth(), e.GetLType());
                    break;
                case lorrira.eGType.kAC3DINSERT:
                    double scalX = ((lorrira.Insert2D)e).GetScaleX();
                    double scalY = ((lorrira.Insert2D)e).GetScaleY();
                    V = string.Format("Layer:{0}/Color:{1}/Width{2}/LType:{3}\n",
                        e.GetLayer(), e.GetColor(), e.GetWidth(), e.GetLType());
                    // F3 prints three decimals, so a scale of 2 shows as "2.000", with the current
                    // culture's decimal separator.
                    V += string.Format("Scale({0},{1})\n", scalX.ToString("F3"), scalY.ToString("F3"));
                    V += ((lorrira.Insert2D)e).GetName();
                    break;
                // Any other kind leaves the properties box empty.
                default:
                    break;
            }
            richTextBox1.Text = V;
        }

        private void button1_Click(object sender, EventArgs e)
        {
            // Clears the whole database, not only this view, before closing the dialog.
            m_DB.ClearAll();
            Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// All four radio buttons are direct children of the form, so WinForms treats them as one
        /// exclusive group; groupBox1 holds only the rich text box.
        /// </summary>
        private void InitializeComponent()
        {
            listBox1 = new ListBox();
            groupBox1 = new GroupBox();
            richTextBox1 = new RichTextBox();
            radioButton1 = new RadioButton();
            radioButton2 = new RadioButton();
            radioButton3 = new RadioButton();
            radioButton4 = new RadioButton();
            button1 = new Button();
            groupBox1.SuspendLayout();
            SuspendLayout();
            // listBox1
            listBox1.FormattingEnabled = true;
            listBox1.Location = new Point(13, 13);
            listBox1.Name = "listBox1";
            listBox1.Size = new Size(194, 329);
            listBox1.TabIndex = 0;
            listBox1.SelectedIndexChanged += new EventHandler(listBox1_SelectedIndexChanged);
            // groupBox1
            groupBox1.Controls.Add(richTextBox1);
            groupBox1.Location = new Point(213, 41);
            groupBox1.Name = "groupBox1";
            groupBox1.Size = new Size(297, 301);
            groupBox1.TabIndex = 1;
            groupBox1.TabStop = false;
            groupBox1.Text = "Properties";
            // richTextBox1
            richTextBox1.Location = new Point(6, 20);
            richTextBox1.Name = "richTextBox1";
            richTextBox1.Size = new Size(285, 275);
            richTextBox1.TabIndex = 0;
            richTextBox1.Text = "";
            // radioButton1
            radioButton1.AutoSize = true;
            radioButton1.Location = new Point(219, 18);
            radioButton1.Name = "radioButton1";
            radioButton1.Size = new Size(55, 17);
            radioButton1.TabIndex = 2;
            radioButton1.TabStop = true;
            radioButton1.Text = "Visible";
            radioButton1.UseVisualStyleBackColor = true;
            radioButton1.CheckedChanged += new EventHandler(radioButton1_CheckedChanged);
            // radioButton2
            radioButton2.AutoSize = true;
            radioButton2.Location = new Point(276, 18);
            radioButton2.Name = "radioButton2";
            radioButton2.Size = new Size(57, 17);
            radioButton2.TabIndex = 3;
            radioButton2.TabStop = true;
            radioButton2.Text = "DBase";
            radioButton2.UseVisualStyleBackColor = true;
            radioButton2.CheckedChanged += new EventHandler(radioButton2_CheckedChanged);
            // radioButton3
            radioButton3.AutoSize = true;
            radioButton3.Location = new Point(412, 18);
            radioButton3.Name = "radioButton3";
            radioButton3.Size = new Size(74, 17);
            radioButton3.TabIndex = 4;
            radioButton3.TabStop = true;
            radioButton3.Text = "Definitions";
            radioButton3.UseVisualStyleBackColor = true;
            radioButton3.CheckedChanged += new EventHandler(radioButton3_CheckedChanged);
            // radioButton4
            radioButton4.AutoSize = true;
            radioButton4.Location = new Point(339, 18);
            radioButton4.Name = "radioButton4";
            radioButton4.Size = new Size(67, 17);
            radioButton4.TabIndex = 5;
            radioButton4.TabStop = true;
            radioButton4.Text = "Selected";
            radioButton4.UseVisualStyleBackColor = true;
            radioButton4.CheckedChanged += new EventHandler(radioButton4_CheckedChanged);
            // button1
            button1.Location = new Point(427, 348);
            button1.Name = "button1";
            button1.Size = new Size(83, 23);
            button1.TabIndex = 6;
            button1.Text = "Clear DBase";
            button1.UseVisualStyleBackColor = true;
            button1.Click += new EventHandler(button1_Click);
            // ObjectInfo
            AutoScaleDimensions = new SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(522, 373);
            Controls.Add(button1);
            Controls.Add(radioButton4);
            Controls.Add(radioButton3);
            Controls.Add(radioButton2);
            Controls.Add(radioButton1);
            Controls.Add(groupBox1);
            Controls.Add(listBox1);
            Name = "ObjectInfo";
            Text = "Object Info";
            Load += new EventHandler(ObjectInfo_Load);
            groupBox1.ResumeLayout(false);
            ResumeLayout(false);
            PerformLayout();
        }
    }
    #endregion
}
