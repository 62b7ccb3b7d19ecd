/*
 * Trims, or if that fails extends, one object against a second target object. The first click
 * picks the object to trim, accepting kinds 1, 8 and 102. The second click picks the target, which
 * may also be kind 3, or empty space. A successful result is recorded as an undoable modify: the
 * original is marked and the new object added.
 */
using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolTrim
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolTrim : Tool
	{
		public ToolTrim()
		{
			ObjectToTrim = null;
			m_pick0 = new Point2D();
			m_pick1 = new Point2D();
		}

		// Override CTool:: method ToolMessage(...)
		public override void ToolMessage(string s)
		{
			// Don't say anything!
		}

		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 2; // member of base class
		}

		public override int GetID()
		{
			return 2247;
		}

		//-----------------------------------------------------------------------
		public override bool IsPointState()
		{
			return (m_State >= 0);
		}
		//-----------------------------------------------------------------------
		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			int NewState = IncState();
			switch (NewState)
			{
			default: // Should never get here
				break;
			case OP_POINT0:
				m_pick0 = new Point2D(p);
				KindSet Target = new KindSet();
				Target.Add(1);
				Target.Add(8);
				Target.Add(102);
				// The kind filter is passed to FindObject, and the kind is checked again
				// afterwards before the object is accepted.
				if (DB.FindObject(Target, p, out ObjectToTrim) == true)
				{
					int k = ObjectToTrim.GetKind();
					if (k != 1 && k != 8 && k != 102)
					{
						ToolMessage("Object must be a line, arc, or parabola - pick again.");
						// Stepping m_State back by one makes the next click count as the first
						// pick again. That retry is the only visible effect, since the message is
						// silenced.
						m_State--;
						return;
					}
				}
				else
				{
					ToolMessage("Object not found, pick again.");
					m_State--;
					return;
				}

				break;

			case OP_POINT1:
				m_pick1 = new Point2D(p);
				Entity TargetObject = null;
				if (DB.FindObject(p, out TargetObject) == true)
				{
					int k = TargetObject.GetKind();
					// The target accepts kind 3 in addition to the three kinds allowed for the
					// object being trimmed.
					if (k != 1 && k != 8 && k != 3 && k != 102)
					{
						ToolMessage("Target object must be a line, arc, circle, or parabola - pick again.");
						m_State--;
						return;
					}
					Entity TrimmedObject = null;
					// Trim is tried first. Extend is attempted with the same picks only when trim
					// reports failure.
					bool Computed = GeomUtils.TrimEntity(ObjectToTrim, m_pick0, TargetObject, m_pick1, out TrimmedObject);
					if (!Computed)
					{
						Computed = GeomUtils.ExtendEntity(ObjectToTrim, m_pick0, TargetObject, m_pick1, out TrimmedObject);
					}
					if (Computed)
					{
						if (TrimmedObject != null)
						{
							// The record is opened first with op 2, the case UndoMgr.Undo handles
							// by hiding objects at this level and un-erasing those in its group.
							// UndoMgr.MarkOriginal only tags the undo group when the current op is
							// 1 or 2, so MarkOriginalUndo has to come after.
							DB.InitUndo(2);
							DB.MarkOriginalUndo(ref ObjectToTrim, true);
							DB.AddNewUndo(ref TrimmedObject);
						}
						else
						{
							ToolMessage("Error in trim computation core.");
						}
					}
					else
					{
						ToolMessage("Trim could not be computed.");
					}

				}
				else
				{
					// A second click on empty space trims with a null target and no extend
					// fallback. If TrimEntity returns false, nothing happens and no message is
					// sent.
					Entity TrimmedObject = null;
					TargetObject = null;
					if (GeomUtils.TrimEntity(ObjectToTrim, m_pick0, TargetObject, m_pick1, out TrimmedObject))
					{
						if (TrimmedObject != null)
						{
							DB.InitUndo(2);
							DB.MarkOriginalUndo(ref ObjectToTrim, true);
							DB.AddNewUndo(ref TrimmedObject);
						}
						else
						{
							ToolMessage("Trim could not be computed.");
						}
					}
				}



				break;
			} // switch
		}  // OnLButtonDown

		//-----------------------------------------------------------------------
		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
		}
		//-----------------------------------------------------------------------
		public override string GetToolMessage()
		{
			string s = "";
			switch (m_State)
			{
			case OP_POINT0:
				s = "Trim : Pick object to trim >";
				break;
			case OP_POINT1:
				s = "Trim : Pick target object >";
				break;
			}
			return s;
		}

		private Entity ObjectToTrim;
		private Point2D m_pick0;
		private Point2D m_pick1;
	}  // ToolTrim
}
