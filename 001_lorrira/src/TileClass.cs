/*
 * Keeps a list of printable page tiles, each a paper rectangle with a row, a column and a
 * selection flag. TileMgr finds tiles by row and column or by a point, toggles or bulk-changes
 * selection, and decides which tiles print: when all or none are selected every tile prints,
 * otherwise only the selected ones do. Print loops walk the printable tiles with
 * GetNextSelectedTile, starting from an index of -1.
 */
using System.Collections.Generic;

namespace lorrira
{
    public class TileClassArray : List<TileClass>
    {
        /// <summary>
        /// The TileClass constructor copies r, so later changes to the caller's rectangle don't
        /// affect the stored tile.
        /// </summary>
        public void Add(int row, int col, BRect2D r)
        {
            TileClass tc = new TileClass(row, col, r);
            Add(tc);
        }
    }

    public class TileClass
    {
        public BRect2D m_PaperRect;
        public int m_Row;
        public int m_Col;
        public bool m_isSelected;

        public TileClass()
        {
            m_PaperRect = new BRect2D();
            m_Row = 0;
            m_Col = 0;
            m_isSelected = false;
        }

        public TileClass(int row, int col, BRect2D r)
        {
            m_PaperRect = new BRect2D(r);
            m_Row = row;
            m_Col = col;
            m_isSelected = false;
        }
    }

    public class TileMgr
    {
        public TileClassArray m_TileStore;

        public TileMgr()
        {
            Reset();
        }

        public void Reset()
        {
            m_TileStore = new TileClassArray();
        }

        /// <summary>
        /// Toggles the first tile whose paper rectangle contains p and reports whether any tile was
        /// hit; later overlapping tiles are left alone.
        /// </summary>
        public bool OnTileClick(Point2D p, bool Select)
        {
            for (int i = 0; i < m_TileStore.Count; i++)
            {
                TileClass tc = (TileClass)m_TileStore[i];
                if (tc.m_PaperRect.Inside(p))
                {
                    tc.m_isSelected = !tc.m_isSelected;
                    m_TileStore[i] = tc;
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Returns the selection flag of the tile at row and col, or false when no such tile
        /// exists.
        /// </summary>
        public bool HightlightThisTile(int row, int col)
        {
            for (int i = 0; i < m_TileStore.Count; i++)
            {
                TileClass tc = FindTileByRowCol(row, col);
                if (tc != null)
                {
                    return tc.m_isSelected;
                }
            }
            return false;
        }

        /// <summary>
        /// Every tile prints when all are selected or none is; an empty store also gives true.
        /// Example: 3 tiles with 1 selected gives false, while 0 or 3 selected gives true.
        /// </summary>
        public bool PrintAllTiles()
        {
            bool bPrintEverything = true;
            bool bAnythingIsSelected = false;

            for (int i = 0; i < m_TileStore.Count; i++)
            {
                TileClass tc = m_TileStore[i];
                if (tc.m_isSelected)
                {
                    bAnythingIsSelected = true;
                }
                else
                {
                    bPrintEverything = false;
                }
            }

            if (!bAnythingIsSelected)
            {
                bPrintEverything = true;
            }

            return bPrintEverything;
        }

        public TileClass FindTileByRowCol(int row, int col)
        {
            for (int i = 0; i < m_TileStore.Count; i++)
            {
                TileClass tc = m_TileStore[i];
                if ((tc.m_Row == row) && (tc.m_Col == col))
                {
                    return tc;
                }
            }
            return null;
        }

        public int FindTileIndexByRowCol(int row, int col)
        {
            for (int i = 0; i < m_TileStore.Count; i++)
            {
                TileClass tc = m_TileStore[i];
                if ((tc.m_Row == row) && (tc.m_Col == col))
                {
                    return i;
                }
            }
            return -1;
        }

        /// <summary>
        /// index must lie within the store, or the list indexer throws.
        /// </summary>
        public void GetRowColByIndex(int index, ref int row, ref int col, ref bool PrintMe)
        {
            TileClass tc = m_TileStore[index];

            row = tc.m_Row;
            col = tc.m_Col;
            PrintMe = tc.m_isSelected || PrintAllTiles();
        }

        public int GetPrintTileCount()
        {
            if (PrintAllTiles() == true)
            {
                return m_TileStore.Count;
            }

            int count = 0;

            for (int i = 0; i < m_TileStore.Count; i++)
            {
                if (m_TileStore[i].m_isSelected)
                {
                    count++;
                }
            }

            return count;
        }

        /// <summary>
        /// An existing tile gets a copy of PageRect and the given selection. A new tile is appended
        /// unselected, whatever TileSelected says.
        /// </summary>
        public void UpdateTile(int row, int col, BRect2D PageRect, bool TileSelected)
        {
            int index = FindTileIndexByRowCol(row, col);

            if (index >= 0)
            {
                m_TileStore[index].m_PaperRect = new BRect2D(PageRect);
                m_TileStore[index].m_isSelected = TileSelected;
            }
            else
            {
                m_TileStore.Add(row, col, PageRect);
            }
        }

        /// <summary>
        /// index is a cursor: pass -1 to get the first printable tile. Example: tiles A selected, B
        /// not, C selected return indices 0 and then 2, then null with index set to -1. When
        /// PrintAllTiles holds, every tile is returned in turn.
        /// </summary>
        public BRect2D GetNextSelectedTile(ref int index)
        {
            index = index + 1;

            for (int i = index; i < m_TileStore.Count; i++)
            {
                if ((m_TileStore[i].m_isSelected) || (PrintAllTiles() == true))
                {
                    index = i;
                    return m_TileStore[i].m_PaperRect;
                }
            }
            index = -1;
            return null;
        }

        public void SelectAll()
        {
            for (int i = 0; i < m_TileStore.Count; i++)
            {
                m_TileStore[i].m_isSelected = true;
            }
        }

        public void DeSelectAll()
        {
            for (int i = 0; i < m_TileStore.Count; i++)
            {
                m_TileStore[i].m_isSelected = false;
            }
        }

        public void ReverseSelection()
        {
            for (int i = 0; i < m_TileStore.Count; i++)
            {
                m_TileStore[i].m_isSelected = !m_TileStore[i].m_isSelected;
            }
        }
    }
}
