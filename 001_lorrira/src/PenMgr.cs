/*
 * Maps drawing entities to GDI+ colours and pens, using a fixed palette of 256 entries. The
 * constructor fills m_List once. GetColor(ref Entity) then picks a colour by priority: selection
 * first, then erased state, then the all-black switch, then the entity's own RGB, and finally its
 * palette index. GetPen wraps that colour in a new Pen, and m_BoldFactor can override the pen
 * width. The three public flags are shared state read on every call, so setting one changes how
 * all later entities draw. The class is serializable, so the flags and the palette list are
 * serialized with it.
 */
namespace lorrira
{
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using System.Drawing;

    [Serializable]
    public class PenMgr
    {
        /// <summary>
        /// When true, palette lookups return black. In GetColor(ref Entity), the selection and
        /// erased colours still take priority over this flag.
        /// </summary>
        public bool m_AllBlack;

        /// <summary>
        /// Palette indexed by colour number. It is public and mutable. GetSelectionColor and the
        /// erased case index it directly with no range check, so it must keep at least 16 entries.
        /// </summary>
        public List<Color> m_List;
        /// <summary>
        /// While true, GetColor(ref Entity) returns the selection colour for every entity. The
        /// field default leaves it false.
        /// </summary>
        public bool m_SelectionLock;
        /// <summary>
        /// Pen width mode that GetPen reads. The constructor never sets it, so it starts at 0,
        /// which keeps each entity's own width.
        /// </summary>
        public int m_BoldFactor;
        /// <summary>
        /// Entries are appended in order, so a colour's position in the list is its colour number,
        /// from 0 to 255. Index 0 is black, 1 is pure red (used as the selection colour) and 15 is
        /// white (used for erased entities).
        /// </summary>
        public PenMgr() {
          m_AllBlack = false;
          m_List = new List<Color>();
          // Indices 0 to 15 hold full-strength and half-strength primaries and secondaries, plus
          // two greys, ending with white at 15.
          m_List.Add(Color.FromArgb(0, 0, 0));
          m_List.Add(Color.FromArgb(255, 0, 0));
          m_List.Add(Color.FromArgb(255, 255, 0));
          m_List.Add(Color.FromArgb(0, 255, 0));
          m_List.Add(Color.FromArgb(0, 255, 255));
          m_List.Add(Color.FromArgb(0, 0, 255));
          m_List.Add(Color.FromArgb(255, 0, 255));
          m_List.Add(Color.FromArgb(192, 192, 192));
          m_List.Add(Color.FromArgb(128, 128, 128));
          m_List.Add(Color.FromArgb(128, 0, 0));
          m_List.Add(Color.FromArgb(128, 128, 0));
          m_List.Add(Color.FromArgb(0, 128, 0));
          m_List.Add(Color.FromArgb(0, 128, 128));
          m_List.Add(Color.FromArgb(0, 0, 128));
          m_List.Add(Color.FromArgb(128, 0, 128));
          m_List.Add(Color.FromArgb(255, 255, 255));
          // Indices 16 to 19 are two reds at brightness 104 and 79, each followed by its greyed
          // variant. This matches the tail of the ten-entry groups that start at index 20.
          m_List.Add(Color.FromArgb(104, 0, 0));
          m_List.Add(Color.FromArgb(104, 69, 69));
          m_List.Add(Color.FromArgb(79, 0 , 0));
          m_List.Add(Color.FromArgb(79, 53, 53));
          // From index 20 the entries come in groups of ten that share one colour. Each group
          // holds a full-strength colour and a paler tint of it, then the same kind of pair at
          // maximum channel 189, 129, 104 and 79. For example, index 20 is (255,63,0), 21 is
          // (255,191,170), 22 is (189,46,0) and 28 is (79,19,0).
          m_List.Add(Color.FromArgb(255, 63, 0));
          m_List.Add(Color.FromArgb(255, 191, 170));
          m_List.Add(Color.FromArgb(189, 46, 0));
          m_List.Add(Color.FromArgb(189, 141, 126));
          m_List.Add(Color.FromArgb(129, 31, 0));
          m_List.Add(Color.FromArgb(129, 96, 86));
          m_List.Add(Color.FromArgb(104, 25, 0));
          m_List.Add(Color.FromArgb(104, 78, 69));
          m_List.Add(Color.FromArgb(79, 19, 0));
          m_List.Add(Color.FromArgb(79, 59, 53));
          // Each new group starts ten entries after the previous one, so index 30 here begins the
          // next group.
          m_List.Add(Color.FromArgb(255, 127, 0));
          m_List.Add(Color.FromArgb(255, 212, 170));
          m_List.Add(Color.FromArgb(189, 94, 0));
          m_List.Add(Color.FromArgb(189, 157, 126));
          m_List.Add(Color.FromArgb(129, 64, 0));
          m_List.Add(Color.FromArgb(129, 107, 86));
          m_List.Add(Color.FromArgb(104, 52, 0));
          m_List.Add(Color.FromArgb(104, 86, 69));
          m_List.Add(Color.FromArgb(79, 39, 0));
          m_List.Add(Color.FromArgb(79, 66, 53));
          m_List.Add(Color.FromArgb(255, 191, 0));
          m_List.Add(Color.FromArgb(255, 234, 170));
          m_List.Add(Color.FromArgb(189, 141, 0));
          m_List.Add(Color.FromArgb(189, 173, 126));
          m_List.Add(Color.FromArgb(129, 96, 0));
          m_List.Add(Color.FromArgb(129, 118, 86));
          m_List.Add(Color.FromArgb(104, 78, 0));
          m_List.Add(Color.FromArgb(104, 95, 69));
          m_List.Add(Color.FromArgb(79, 59, 0));
          m_List.Add(Color.FromArgb(79, 73, 53));
          // Index 50 is (255,255,0), the same colour as index 2. The palette has duplicate
          // colours, so mapping a Color back to an index can match more than one entry.
          m_List.Add(Color.FromArgb(255, 255, 0));
          m_List.Add(Color.FromArgb(255, 255, 170));
          m_List.Add(Color.FromArgb(189, 189, 0));
          m_List.Add(Color.FromArgb(189, 189, 126));
          m_List.Add(Color.FromArgb(129, 129, 0));
          m_List.Add(Color.FromArgb(129, 129, 86));
          m_List.Add(Color.FromArgb(104, 104, 0));
          m_List.Add(Color.FromArgb(104, 104, 69));
          m_List.Add(Color.FromArgb(79, 79, 0));
          m_List.Add(Color.FromArgb(79, 79, 53));
          m_List.Add(Color.FromArgb(191, 255, 0));
          m_List.Add(Color.FromArgb(234, 255, 170));
          m_List.Add(Color.FromArgb(141, 189, 0));
          m_List.Add(Color.FromArgb(173, 189, 126));
          m_List.Add(Color.FromArgb(96, 129, 0));
          m_List.Add(Color.FromArgb(118, 129, 86));
          m_List.Add(Color.FromArgb(78, 104, 0));
          m_List.Add(Color.FromArgb(95, 104, 69));
          m_List.Add(Color.FromArgb(59, 79, 0));
          m_List.Add(Color.FromArgb(73, 79, 53));
          m_List.Add(Color.FromArgb(127, 255, 0));
          m_List.Add(Color.FromArgb(212, 255, 170));
          m_List.Add(Color.FromArgb(94, 189, 0));
          m_List.Add(Color.FromArgb(157, 189, 126));
          m_List.Add(Color.FromArgb(64, 129, 0));
          m_List.Add(Color.FromArgb(107, 129, 86));
          m_List.Add(Color.FromArgb(52, 104, 0));
          m_List.Add(Color.FromArgb(86, 104, 69));
          m_List.Add(Color.FromArgb(39, 79, 0));
          m_List.Add(Color.FromArgb(66, 79, 53));
          m_List.Add(Color.FromArgb(63, 255, 0));
          m_List.Add(Color.FromArgb(191, 255, 170));
          m_List.Add(Color.FromArgb(46, 189, 0));
          m_List.Add(Color.FromArgb(141, 189, 126));
          m_List.Add(Color.FromArgb(31, 129, 0));
          m_List.Add(Color.FromArgb(96, 129, 86));
          m_List.Add(Color.FromArgb(25, 104, 0));
          m_List.Add(Color.FromArgb(78, 104, 69));
          m_List.Add(Color.FromArgb(19, 79, 0));
          m_List.Add(Color.FromArgb(59, 79, 53));
          m_List.Add(Color.FromArgb(0, 255, 0));
          m_List.Add(Color.FromArgb(170, 255, 170));
          m_List.Add(Color.FromArgb(0, 189, 0));
          m_List.Add(Color.FromArgb(126, 189, 126));
          m_List.Add(Color.FromArgb(0, 129, 0));
          m_List.Add(Color.FromArgb(86, 129, 86));
          m_List.Add(Color.FromArgb(0, 104, 0));
          m_List.Add(Color.FromArgb(69, 104, 69));
          m_List.Add(Color.FromArgb(0, 79, 0));
          m_List.Add(Color.FromArgb(53, 79, 53));
          m_List.Add(Color.FromArgb(0, 255, 63));
          m_List.Add(Color.FromArgb(170, 255, 191));
          m_List.Add(Color.FromArgb(0, 189, 46));
          m_List.Add(Color.FromArgb(126, 189, 141));
          m_List.Add(Color.FromArgb(0, 129, 31));
          m_List.Add(Color.FromArgb(86, 129, 96));
          m_List.Add(Color.FromArgb(0, 104, 25));
          m_List.Add(Color.FromArgb(69, 104, 78));
          m_List.Add(Color.FromArgb(0, 79, 19));
          m_List.Add(Color.FromArgb(53, 79, 59));
          m_List.Add(Color.FromArgb(0, 255, 127));
          m_List.Add(Color.FromArgb(170, 255, 212));
          m_List.Add(Color.FromArgb(0, 189, 94));
          m_List.Add(Color.FromArgb(126, 189, 157));
          m_List.Add(Color.FromArgb(0, 129, 64));
          m_List.Add(Color.FromArgb(86, 129, 107));
          m_List.Add(Color.FromArgb(0, 104, 52));
          m_List.Add(Color.FromArgb(69, 104, 86));
          m_List.Add(Color.FromArgb(0, 79, 39));
          m_List.Add(Color.FromArgb(53, 79, 66));
          m_List.Add(Color.FromArgb(0, 255, 191));
          m_List.Add(Color.FromArgb(170, 255, 234));
          m_List.Add(Color.FromArgb(0, 189, 141));
          m_List.Add(Color.FromArgb(126, 189, 173));
          m_List.Add(Color.FromArgb(0, 129, 96));
          m_List.Add(Color.FromArgb(86, 129, 118));
          m_List.Add(Color.FromArgb(0, 104, 78));
          m_List.Add(Color.FromArgb(69, 104, 95));
          m_List.Add(Color.FromArgb(0, 79, 59));
          m_List.Add(Color.FromArgb(53, 79, 73));
          m_List.Add(Color.FromArgb(0, 255, 255));
          m_List.Add(Color.FromArgb(170, 255, 255));
          m_List.Add(Color.FromArgb(0, 189, 189));
          m_List.Add(Color.FromArgb(126, 189, 189));
          m_List.Add(Color.FromArgb(0, 129, 129));
          m_List.Add(Color.FromArgb(86, 129, 129));
          m_List.Add(Color.FromArgb(0, 104, 104));
          m_List.Add(Color.FromArgb(69, 104, 104));
          m_List.Add(Color.FromArgb(0, 79, 79));
          m_List.Add(Color.FromArgb(53, 79, 79));
          m_List.Add(Color.FromArgb(0, 191, 255));
          m_List.Add(Color.FromArgb(170, 234, 255));
          m_List.Add(Color.FromArgb(0, 141, 189));
          m_List.Add(Color.FromArgb(126, 173, 189));
          m_List.Add(Color.FromArgb(0, 96, 129));
          m_List.Add(Color.FromArgb(86, 118, 129));
          m_List.Add(Color.FromArgb(0, 78, 104));
          m_List.Add(Color.FromArgb(69, 95, 104));
          m_List.Add(Color.FromArgb(0, 59, 79));
          m_List.Add(Color.FromArgb(53, 73, 79));
          m_List.Add(Color.FromArgb(0, 127, 255));
          m_List.Add(Color.FromArgb(170, 212, 255));
          m_List.Add(Color.FromArgb(0, 94, 189));
          m_List.Add(Color.FromArgb(126, 157, 189));
          m_List.Add(Color.FromArgb(0, 64, 129));
          m_List.Add(Color.FromArgb(86, 107, 129));
          m_List.Add(Color.FromArgb(0, 52, 104));
          m_List.Add(Color.FromArgb(69, 86, 104));
          m_List.Add(Color.FromArgb(0, 39, 79));
          m_List.Add(Color.FromArgb(53, 66, 79));
          m_List.Add(Color.FromArgb(0, 63, 255));
          m_List.Add(Color.FromArgb(170, 191, 255));
          m_List.Add(Color.FromArgb(0, 46, 189));
          m_List.Add(Color.FromArgb(126, 141, 189));
          m_List.Add(Color.FromArgb(0, 31, 129));
          m_List.Add(Color.FromArgb(86, 96, 129));
          m_List.Add(Color.FromArgb(0, 25, 104));
          m_List.Add(Color.FromArgb(69, 78, 104));
          m_List.Add(Color.FromArgb(0, 19, 79));
          m_List.Add(Color.FromArgb(53, 59, 79));
          m_List.Add(Color.FromArgb(0, 0, 255));
          m_List.Add(Color.FromArgb(170, 170, 255));
          m_List.Add(Color.FromArgb(0, 0, 189));
          m_List.Add(Color.FromArgb(126, 126, 189));
          m_List.Add(Color.FromArgb(0, 0, 129));
          m_List.Add(Color.FromArgb(86, 86, 129));
          m_List.Add(Color.FromArgb(0, 0, 104));
          m_List.Add(Color.FromArgb(69, 69, 104));
          m_List.Add(Color.FromArgb(0, 0, 79));
          m_List.Add(Color.FromArgb(53, 53, 79));
          m_List.Add(Color.FromArgb(63, 0, 255));
          m_List.Add(Color.FromArgb(191, 170, 255));
          m_List.Add(Color.FromArgb(46, 0, 189));
          m_List.Add(Color.FromArgb(141, 126, 189));
          m_List.Add(Color.FromArgb(31, 0, 129));
          m_List.Add(Color.FromArgb(96, 86, 129));
          m_List.Add(Color.FromArgb(25, 0, 104));
          m_List.Add(Color.FromArgb(78, 69, 104));
          m_List.Add(Color.FromArgb(19, 0, 79));
          m_List.Add(Color.FromArgb(59, 53, 79));
          m_List.Add(Color.FromArgb(127, 0, 255));
          m_List.Add(Color.FromArgb(212, 170, 255));
          m_List.Add(Color.FromArgb(94, 0, 189));
          m_List.Add(Color.FromArgb(157, 126, 189));
          m_List.Add(Color.FromArgb(64, 0, 129));
          m_List.Add(Color.FromArgb(107, 86, 129));
          m_List.Add(Color.FromArgb(52, 0, 104));
          m_List.Add(Color.FromArgb(86, 69, 104));
          m_List.Add(Color.FromArgb(39, 0, 79));
          m_List.Add(Color.FromArgb(66, 53, 79));
          m_List.Add(Color.FromArgb(191, 0, 255));
          m_List.Add(Color.FromArgb(234, 170, 255));
          m_List.Add(Color.FromArgb(141, 0, 189));
          m_List.Add(Color.FromArgb(173, 126, 189));
          m_List.Add(Color.FromArgb(96, 0, 129));
          m_List.Add(Color.FromArgb(118, 86, 129));
          m_List.Add(Color.FromArgb(78, 0, 104));
          m_List.Add(Color.FromArgb(95, 69, 104));
          m_List.Add(Color.FromArgb(59, 0, 79));
          m_List.Add(Color.FromArgb(73, 53, 79));
          // Index 230 repeats the colour of index 6, another duplicate in the palette.
          m_List.Add(Color.FromArgb(255, 0, 255));
          m_List.Add(Color.FromArgb(255, 170, 255));
          m_List.Add(Color.FromArgb(189, 0, 189));
          m_List.Add(Color.FromArgb(189, 126, 189));
          m_List.Add(Color.FromArgb(129, 0, 129));
          m_List.Add(Color.FromArgb(129, 86, 129));
          m_List.Add(Color.FromArgb(104, 0, 104));
          m_List.Add(Color.FromArgb(104, 69, 104));
          m_List.Add(Color.FromArgb(79, 0, 79));
          m_List.Add(Color.FromArgb(79, 53, 79));
          m_List.Add(Color.FromArgb(255, 0, 191));
          m_List.Add(Color.FromArgb(255, 170, 234));
          m_List.Add(Color.FromArgb(189, 0, 141));
          m_List.Add(Color.FromArgb(189, 126, 173));
          m_List.Add(Color.FromArgb(129, 0, 96));
          m_List.Add(Color.FromArgb(129, 86, 118));
          m_List.Add(Color.FromArgb(104, 0, 78));
          m_List.Add(Color.FromArgb(104, 69, 95));
          m_List.Add(Color.FromArgb(79, 0, 59));
          m_List.Add(Color.FromArgb(79, 53, 73));
          m_List.Add(Color.FromArgb(255, 0, 127));
          m_List.Add(Color.FromArgb(255, 170, 212));
          m_List.Add(Color.FromArgb(189, 0, 94));
          m_List.Add(Color.FromArgb(189, 126, 157));
          m_List.Add(Color.FromArgb(129, 0, 64));
          m_List.Add(Color.FromArgb(129, 86, 107));
          m_List.Add(Color.FromArgb(104, 0, 52));
          m_List.Add(Color.FromArgb(104, 69, 86));
          m_List.Add(Color.FromArgb(79, 0, 39));
          m_List.Add(Color.FromArgb(79, 53, 66));
          m_List.Add(Color.FromArgb(255, 0, 63));
          m_List.Add(Color.FromArgb(255, 170, 191));
          m_List.Add(Color.FromArgb(189, 0, 46));
          m_List.Add(Color.FromArgb(189, 126, 141));
          m_List.Add(Color.FromArgb(129, 0, 31));
          m_List.Add(Color.FromArgb(129, 86, 96));
          m_List.Add(Color.FromArgb(104, 0, 25));
          m_List.Add(Color.FromArgb(104, 69, 78));
          m_List.Add(Color.FromArgb(79, 0, 19));
          m_List.Add(Color.FromArgb(79, 53, 59));
          // Indices 250 to 255 are a ramp of greys that ends in white, repeating the colour at
          // index 15.
          m_List.Add(Color.FromArgb(51, 51, 51));
          m_List.Add(Color.FromArgb(80, 80, 80));
          m_List.Add(Color.FromArgb(105, 105, 105));
          m_List.Add(Color.FromArgb(130, 130, 130));
          m_List.Add(Color.FromArgb(190, 190, 190));
          m_List.Add(Color.FromArgb(255, 255, 255));
        }

        /// <summary>
        /// Reads index 1, pure red, directly and skips the all-black check, so a selection stays
        /// visible when all-black mode is on. It needs at least two entries in m_List.
        /// </summary>
        public Color GetSelectionColor() {
          return m_List[1];
        }
        /// <summary>
        /// The all-black flag wins before the range test. An index below 0, or at or past
        /// m_List.Count, falls back to black instead of throwing; for example, 300 gives
        /// Color.Black.
        /// </summary>
        public Color GetColor(int i) {
          if (m_AllBlack) { return Color.Black; }
          if (i >= 0 && i < m_List.Count) {
            return m_List[i];
          }
          return Color.Black;
        }

        /// <summary>
        /// Checks run top to bottom and the first match wins. A selected entity, or any entity
        /// while the lock is on, is red even if it is erased or all-black is set.
        /// </summary>
        public Color GetColor(ref Entity e) {
          if (e.IsSelected() || m_SelectionLock) {
            return GetSelectionColor();
          }
          // An erased entity is white even in all-black mode. Index 15 is read directly here,
          // before the m_AllBlack test, rather than through GetColor(int).
          if (e.IsErased()) {
            return m_List[15];
          }
          if (m_AllBlack) {
            // GetColor(0) returns Color.Black here because m_AllBlack is already true.
            return GetColor(0);
          }
          // True-colour entities bypass the palette. The three channels go straight to
          // Color.FromArgb, which throws ArgumentException if any channel lies outside 0 to 255.
          if (e.GetUseRGB()) {
            int iR, iG, iB;
            e.GetRGB(out iR, out iG, out iB);
            return Color.FromArgb(iR, iG, iB);
          }
          // Palette-index path. GetColor(int) turns an out-of-range index into black.
          int index = e.GetColor();
          return GetColor(index);
        }

        /// <summary>
        /// Each call creates a new Pen, which holds a GDI+ resource. The caller owns the returned
        /// pen and should dispose it after drawing.
        /// </summary>
        public Pen GetPen(ref Entity e) {
          float fw = e.GetWidth();
          // A value of 1 or 2 replaces the entity width with a fixed 2.0 or 2.5, even when the
          // entity asked for something thinner or thicker. A value of 0, or any other value, keeps
          // the width from e.GetWidth().
          if (m_BoldFactor == 1) { fw = 2.0f; }
          if (m_BoldFactor == 2) { fw = 2.5f; }
          return new Pen(GetColor(ref e), fw); //bolded
        }
        /// <summary>
        /// Sets the flag that GetColor(ref Entity) tests first, together with the entity's own
        /// selected state.
        /// </summary>
        public void SelectionLock(bool selLock) {
          m_SelectionLock = selLock;
        }
    }
}
