/*
 * Holds named dash patterns and walks a point list in steps of bounded length. LinetypeDef stores
 * two to eight dash values in a sixteen-slot array, with m_n telling how many are filled.
 * LinetypePointGet copies a point list, hands out its first vertex, then gives successive points
 * no farther than a given distance from the current one, so a caller can cut the path into pieces
 * of chosen length.
 */
using System;
using System.Collections.Generic;

namespace lorrira
{
	[Serializable]
	public class LinetypeDef
	{
		public string m_strName;
		public string m_Desc;
		/// <summary>
		/// Count of leading m_Dashes entries in use: zero from the default constructor, 2 to 8 from
		/// the others.
		/// </summary>
		public int m_n;
		/// <summary>
		/// Always sixteen slots, so entries past m_n stay zero.
		/// </summary>
		public double[] m_Dashes;

		/// <summary>
		/// Shared setup for the value constructors; each passes a count matching the dash values it
		/// then writes.
		/// </summary>
		private void Init(string name, string Desc, int count)
		{
			m_Dashes = new double[16];
			m_strName = name;
			m_Desc = Desc;
			m_n = count;
		}

		public LinetypeDef()
		{
			m_Dashes = new double[16];
			m_n = 0;
		}
		public LinetypeDef(string name, string Desc, double d1, double d2)
		{
			Init(name, Desc, 2);
			m_Dashes[0] = d1;
			m_Dashes[1] = d2;
		}
		public LinetypeDef(string name, string Desc, double d1, double d2, double d3)
		{
			Init(name, Desc, 3);
			m_Dashes[0] = d1;
			m_Dashes[1] = d2;
			m_Dashes[2] = d3;
		}
		public LinetypeDef(string name, string Desc, double d1, double d2, double d3, double d4)
		{
			Init(name, Desc, 4);
			m_Dashes[0] = d1;
			m_Dashes[1] = d2;
			m_Dashes[2] = d3;
			m_Dashes[3] = d4;
		}
		public LinetypeDef(string name, string Desc, double d1, double d2, double d3, double d4, double d5)
		{
			Init(name, Desc, 5);
			m_Dashes[0] = d1;
			m_Dashes[1] = d2;
			m_Dashes[2] = d3;
			m_Dashes[3] = d4;
			m_Dashes[4] = d5;
		}
		public LinetypeDef(string name, string Desc, double d1, double d2, double d3, double d4, double d5, double d6)
		{
			Init(name, Desc, 6);
			m_Dashes[0] = d1;
			m_Dashes[1] = d2;
			m_Dashes[2] = d3;
			m_Dashes[3] = d4;
			m_Dashes[4] = d5;
			m_Dashes[5] = d6;
		}
		public LinetypeDef(string name, string Desc, double d1, double d2, double d3, double d4, double d5, double d6, double d7)
		{
			Init(name, Desc, 7);
			m_Dashes[0] = d1;
			m_Dashes[1] = d2;
			m_Dashes[2] = d3;
			m_Dashes[3] = d4;
			m_Dashes[4] = d5;
			m_Dashes[5] = d6;
			m_Dashes[6] = d7;
		}
		public LinetypeDef(string name, string Desc, double d1, double d2, double d3, double d4, double d5, double d6, double d7, double d8)
		{
			Init(name, Desc, 8);
			m_Dashes[0] = d1;
			m_Dashes[1] = d2;
			m_Dashes[2] = d3;
			m_Dashes[3] = d4;
			m_Dashes[4] = d5;
			m_Dashes[5] = d6;
			m_Dashes[6] = d7;
			m_Dashes[7] = d8;
		}

	}//

	public class LinetypeDefArray : List<LinetypeDef> { }//

	internal class LinetypePointGet
	{
		private Point2DArray m_G;
		/// <summary>
		/// Index of the last vertex handed out; -1 before the first call, so the stepping overload
		/// then targets vertex 0.
		/// </summary>
		private int m_lastPoint;

		public LinetypePointGet()
		{
			m_G = new Point2DArray();
			m_lastPoint = -1;
		}

		/// <summary>
		/// Deep copy, so later changes to G do not move the walk.
		/// </summary>
		public LinetypePointGet(ref Point2DArray G)
		{
			m_G = new Point2DArray();
			int N = G.GetCount();
			for(int i=0; i<N; i++)
				m_G.Add(new Point2D(G[i]));//These are actually copied now
			m_lastPoint = -1;
		}

		//First point only
		public bool GetPoint(out Point2D dpP)
		{
			dpP = new Point2D(0.0, 0.0);
			if(m_G.GetCount() > 0)
			{
				m_lastPoint = 0;
				dpP = new Point2D(m_G[0]);
				return true;
			}
			return false;
		}

		//incremental to end of entity
		public bool GetPoint(Point2D dpCurrent, double dMaxDist, out Point2D dpOut)
		{
			dpOut = new Point2D(0.0, 0.0);
			// Returns false once the last vertex has been handed out.
			if(m_lastPoint < m_G.GetCount()-1)
			{
				Point2D dpNext = new Point2D(m_G[m_lastPoint+1]);//In use
				// Example: vertices (0,0),(10,0), current (0,0), dMaxDist 4 gives (4,0), then
				// (8,0), then the vertex (10,0) because it lies only 2 away.
				if(Math2D.Dist(dpNext, dpCurrent) < dMaxDist)
				{
					m_lastPoint++;
					dpOut = new Point2D(m_G[m_lastPoint]);
				}
				else
				{
					//Extropolate a new point along the line
					Point2D Delta = Math2D.Normalize(new Point2D(dpNext.x - dpCurrent.x, dpNext.y - dpCurrent.y));
					dpOut.x = dpCurrent.x + dMaxDist*Delta.x;
					dpOut.y = dpCurrent.y + dMaxDist*Delta.y;
				}
				return true;
			}
			return false;
		}
	}//
}
