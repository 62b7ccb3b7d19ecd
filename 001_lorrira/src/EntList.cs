/*
 * Keeps an ordered collection of Entity objects along with a name, a base point and a cursor
 * index. Whole-list operations (drawing, restyling, transforming, bounding and point reporting)
 * each loop over the entities. Entities enter through Add(ref), which filters line entities, or
 * through AddList and the copy methods, which append directly. First, Next, Last and Prev all move
 * the one shared m_CurrentIndex, so two interleaved walks over the same list disturb each other.
 * GetValidCopy and Clone build new lists from the entities that are not erased.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Drawing;

namespace lorrira
{
    [Serializable]
    public class EntList : List<Entity>
    {   
        public string m_Name;
        public Point2D m_Base;
        /// <summary>
        /// Cursor for First/Next/Last/Prev. Next and Prev keep moving it past either end, so after
        /// a finished walk it can hold Count or -1.
        /// </summary>
        public int m_CurrentIndex;
        public Entity m_Boundary;

        /// <summary>
        /// SetColor(Color) also turns on each entity's RGB flag. Each entity's colour index is left
        /// as it was.
        /// </summary>
        public void ApplyProperties(Color color, int layer, int linetype, int linewidth)
        {
            foreach(var e in this)
            {
                e.SetColor(color);
                e.SetLayer(layer);
                e.SetLType(linetype);
                e.SetWidth(linewidth);
            }
        }

        public EntList()
        {
            m_CurrentIndex = 0;
            m_Boundary = null;
        }

        public EntList(string Name, Point2D Base)
        {
            m_Name = Name;
            // Builds a new Point2D from the coordinates instead of keeping the caller's instance.
            // SetBase does the same through the copy constructor.
            m_Base = new Point2D(Base.x, Base.y);
        }


        public void Draw(ref Graphics G, ref DBase DB, ref Pipeline m_Pipeline, Matrix M)
        {
            foreach (Entity e in this)
            {
                e.Draw(ref G, ref DB, ref m_Pipeline, M);
            }
        }


        public bool InRange(int index)
        {
            return index >= 0 && index < this.Count;
        }


        public string GetName()
        {
            return m_Name;
        }

        public Point2D GetBase()
        {
            return m_Base;
        }

        public void SetBase(Point2D Base)
        {
            m_Base = new Point2D(Base);
        }

        /// <summary>
        /// Only line entities are checked: if either endpoint has a NaN coordinate, the entity is
        /// dropped without notice. Calls that pass an entity without ref, as in GetValidCopy and
        /// Clone, bind to the inherited List.Add and skip this check.
        /// </summary>
        public void Add(ref Entity e)
        {
			if (e.GetKind() == Entity.KIND_LINE)
			{
				Point2D P1 = e.GetPoint(0);
				Point2D P2 = e.GetPoint(1);
				if (double.IsNaN(P1.x) || double.IsNaN(P1.y) ||
					double.IsNaN(P2.x) || double.IsNaN(P2.y))
					// ignore bad points.
				{
					return;
				}
                else
                {
                    base.Add(e);// only add if line is good.
                }
			}
            else
            {
                base.Add(e);
            }
        }

        public void Remove(ref Entity e)
        {
            base.Remove(e);
        }

        /// <summary>
        /// The index is a list position. An out-of-range index returns null instead of throwing.
        /// </summary>
        public Entity Get(int i)
        {
            if(i>= 0 && i < this.GetCount())
            {
                return base[i];
            }
            return null;
        }
        /// <summary>
        /// Handle is treated as a list position here, not as the entity's m_Handle. Outside
        /// 0..Count-1 it returns false with e null.
        /// </summary>
        public bool Get(out Entity e, int Handle)
        {
            e = null;
            if (Handle >= 0 && Handle < this.GetCount())
            {
                e = base[Handle];
                return true;
            }
            return false;
        }

        /// <summary>
        /// Resets the cursor to 0 and returns false on an empty list. Example with three entities:
        /// First gives index 0, Next gives 1 and then 2, and the third Next moves the cursor to 3
        /// and returns false.
        /// </summary>
        public bool First(out Entity e)
        {
            m_CurrentIndex = 0;
            e = null;

            if (GetCount() > 0)
            {
                e = base[m_CurrentIndex];
            }

            return (e != null);
        }

        public bool Next(out Entity e)
        {
            m_CurrentIndex++;
            e = null;
            if (m_CurrentIndex < GetCount())
            {
                e = base[m_CurrentIndex];
            }
            return e != null;
        }


        public bool Last(out Entity e)
        {
            m_CurrentIndex = GetCount() - 1;
            e = null;
            if (m_CurrentIndex >= 0)
            {
                e = base[m_CurrentIndex];
            }
            return (e != null);
        }


        public bool Prev(out Entity e)
        {
            // Counterpart of Next for walks started by Last. Once the cursor drops below 0,
            // further calls keep decreasing it.
            m_CurrentIndex--;
            e = null;
            if (m_CurrentIndex >= 0)
            {
                e = base[m_CurrentIndex];
            }
            return e != null;
        }


        public int GetCurrentIndex()
        {
            return m_CurrentIndex;
        }
        public void SetCurrentIndex(int Index)
        {
            // Out-of-range indexes are ignored and the cursor keeps its value.
            if(Index >= 0 && Index < this.GetCount())
            {
                m_CurrentIndex = Index;
            }
        }

        // works O(n)
        public int GetIndexFromEntity(ref Entity input)
        {
            // Matches by reference and skips erased entities, so an erased entity that is still in
            // the list yields -1.
            int index = -1;

            for (int i = 0, j = GetCount(); i < j; i++)
            {
                var e = this.Get(i);

                if (!e.IsErased())
                {
                    if (e == input)
                    {
                        index = i;
                        break;
                    }
                }
            }

            if (InRange(index))
            {
                return index;
            }
            return -1;
        }

        public int GetCount()
        {
            return this.Count;
        }

        // Used
        public void AddList(ref EntList List)
        {
            // Appends the same entity objects, not clones, and bypasses the NaN check in Add(ref).
            // Both lists then share these entities.
            for (int i = List.Count, j = 0; j < i; j++)
            {
                base.Add(List[j]);
            }
        }

        // Used
        public void GetValidCopy(out EntList List)
        {
            // The new list holds the same entity objects as this one, minus erased ones. Name,
            // base and cursor are not carried over.
            List = new EntList();

            for (int i = 0; i < Count; i++)
            {
                Entity e = base[i];
                if (e.IsValid())
                {
                    List.Add(e);
                }
            }
        }

        // Cloner
        public void Clone(out EntList List, Matrix M)
        {
            // Each non-erased entity is cloned through M. This list's name and base are not copied
            // to the output.
            int c = Count;

            // Ouptut List.
            List = new EntList();

            for (int i = 0; i < c; i++)
            {
                Entity e = base[i];

                if (e.IsValid())
                {
                    List.Add(e.Clone(M));
                }
            }
        }

        /// <summary>
        /// Unions the bounds of entities that are not erased and whose layer DB.LayerOK accepts.
        /// Entity.GetBounds computes each one on first use and caches it.
        /// </summary>
        public BRect2D GetBounds(ref DBase DB)
        {
           var n = Count;
            BRect2D BX = new BRect2D();

            for(var i = 0; i < n; i++)
            {
                Entity e = base[i];

                if (e.IsValid())
                {
                    if (DB.LayerOK(e.GetLayer()))
                    {
                        BX += e.GetBounds(ref DB);
                    }
                }
            }

            return BX;
        }


        /// <summary>
        /// Transforms every entity, erased ones included. Each entity resets its own cached bounds.
        /// </summary>
        public void ApplyMatrix(ref Matrix M)
        {
            for (int j = Count, i = 0; i < j; i++)
            {
                base[i].ApplyMatrix(M);
            }
        }

        /// <summary>
        /// Concatenates each entity's per-point report, with three spaces between entities.
        /// </summary>
        public string ReportPoints()
        {
            string report = "";

            for (int j = Count, i = 0; i < j; i++)
            {
                Entity e = base[i];
                report += e.ReportPoints();
                report += "   ";
            }

            return report;
        }
    }
}
