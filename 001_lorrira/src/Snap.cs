using System;
using System.Collections.Generic;

namespace lorrira
{
	/// <summary>
	/// Collects distinct candidate points and counts how often each was offered. Tracker[i] holds
	/// the count for Points[i].
	/// </summary>
	public class TrackingPointSet
	{
		public TrackingPointSet()
		{
			Tracker = new List<int>();
			Points = new List<Point2D>();
		}

		/// <summary>
		/// An index out of range returns a new Point2D instead of throwing.
		/// </summary>
		public Point2D Get(int i)
		{
			Point2D p = new Point2D();

			Int32 NumberPoints = Points.Count;
			Point2D[] PointsArray = Points.ToArray();

			if (i >= 0 && i < NumberPoints)
			{
				p = PointsArray[i];
			}

			return p;
		}
		//-------------------------------------------------------------------
		public int GetCount()
		{
			return Points.Count;
		}

		//-------------------------------------------------------------------
		public int GetElementAttemptCount(int index)
		{
			int i = 0;

			if (index >= 0 && index < Tracker.Count)
			{
				i = Tracker[index];
			}
			return i;
		}

		//-------------------------------------------------------------------
		public void Add(Point2D dp)
		{
			bool isFound = false;
			int tindex = 0;
			Int32 NumberPoints = Points.Count;
			Point2D[] PointsArray = Points.ToArray();


			for (var i = 0; i < NumberPoints; i++)
			{
				double Dist = Math2D.Dist(dp, PointsArray[i]);
				if (Dist < 0.0001)
				{
					isFound = true;
					tindex = i;
					break;
				}
			}

			if (isFound == false)
			{
				Points.Add(dp);
				tindex = Points.Count - 1;
			}

			// Extends Tracker with zeros so tindex is valid even if the two lists have different
			// lengths.
			while (tindex >= Tracker.Count)
			{
				int ti = 0;
				Tracker.Add(ti);
			}
			int t1 = Tracker[tindex];
			t1++;
			Tracker[tindex] = t1;
		}
		private List<int> Tracker;//sizeof(since type is int) is 4bytes
		private List<Point2D> Points;
	} // TrackingPointSet

	//----------------------------------------------------------------------------
	// CUndoRecord
	//----------------------------------------------------------------------------
	[Serializable()]
	public class CUndoRecord
	{
		/// <summary>
		/// Water marks of -1 mean none has been recorded.
		/// </summary>
		public CUndoRecord()
		{
			m_Level = 0;
			m_ID = 0;
			m_OP = 0;
			m_LowWaterMark = -1;
			m_HighWaterMark = -1;
		}

		public int m_Level;

		// XDRAW ID of the container object if this is a modify or erase command
		public int m_ID;

		// OP of either UNDO_NULL, UNDO_ADD, UNDO_MODIFY, or UNDO_ERASE
		public int m_OP;

		// used only in UNDO_ADD op to record the lowest index of the added objects
		public int m_LowWaterMark;

		// used only in UNDO_ADD op to record the highest index of the added objects
		public int m_HighWaterMark;
		////----------------------------------------------------------------------------

		private void Init(int Level, int ID, int OP)
		{
			m_Level = Level;
			m_ID = ID;
			m_OP = OP;
			m_LowWaterMark = -1;
			m_HighWaterMark = -1;
		}
	} // CUndoRecord

	//----------------------------------------------------------------------------
	// UndoMgr
	//----------------------------------------------------------------------------
	[Serializable()]
	public class UndoMgr
	{
		// operations of an undo record (DBase.OP_*)
		public enum UndoId
		{
			Add = DBase.OP_ADD,
			Erase = DBase.OP_ERASE,
			Erase_Add = DBase.OP_MODIFY
		}

		public UndoMgr()
		{
			Init();
		}

		////----------------------------------------------------------------------------
		public void Init()
		{
			m_bBeginOp = false;
			m_UndoLevel = 0;
			m_UndoBase = 0;
			m_UndoMax = 0;
			m_UndoA = new List<CUndoRecord>();
			m_UndoBuffer = new EntList();
		}

		////----------------------------------------------------------------------------
		// Called by the database when an undoable drawing function is called
		public int InitUndo(int AdditiveOperation, ref DBase DB)
		{
			MarkObjectsPurged(ref DB);
			m_UndoLevel++;                             // increment undo count
			m_UndoMax = m_UndoLevel;
			SetUndoRecord(AdditiveOperation, ref DB);
			DB.m_ToolMgr.FireOnDrawingModified(ref DB);
			return m_UndoLevel;
		}

		////----------------------------------------------------------------------------
		// Called by the database when an undoable drawing function is called
		public void MarkObjectsPurged(ref DBase DB)
		{
			// this will mark objects purged only if m_UndoLevel < m_UndoMax
			// if this is not called the highest UndoLevel objects will remain
			// undeleted.
			bool PurgeIndicator = DB.GetPurge();
			if (m_UndoLevel < m_UndoMax)   // there are undone objects to purge
			{
				if (DB.First(out Entity o))
				{
					do
					{
						if (o.GetUndoLevel() > m_UndoLevel)
						{
							o.MarkErased(-2);
							PurgeIndicator = true;
						}
						else
						{
							if (o.GetUndoGroup() > m_UndoLevel)
							{
								o.SetUndoGroup(0);
							}
						}
					} while (DB.Next(out o));
				}
			}
			// The flag is always written, and a purge that is still pending stays set.
			DB.SetPurge(PurgeIndicator);
		}

		////----------------------------------------------------------------------------
		public void PurgeObjects(bool bReset, ref DBase DB)
		{
			// if bReset if false then the purge will only occour if DB.m_bPurge is true
			// if bReset is true the the purge will occour and m_UndoLevel will be set to zero
			// Reset is done by the Undo and Redo functions
			if (!bReset && !DB.GetPurge())
			{
				return;
			}

			DB.SetPurge(false);
			int Indexer = 0;

			if (DB.First(out Entity o))
			{
				do
				{
					// Indexer keeps counting after RemoveObject, so the index it passes assumes
					// that removal does not shift the later entities.
					if (o.GetEraseLevel() == -2)
					{
						DB.RemoveObject(Indexer);
					}
					else
					{
						if (bReset)
						{
							o.SetUndoLevel(0);
							o.SetUndoGroup(0);
						}
					}

					Indexer++;
				} while (DB.Next(out o));
			}
		}

		////----------------------------------------------------------------------------
		public void MarkOriginalUndo(ref EntList EL, bool bResetSelect)
		{
			int nSize = EL.GetCount();
			for (int i = 0; i < nSize; i++)
			{
				if (EL.Get(out Entity entity, i))
				{
					MarkOriginal(ref entity, bResetSelect);
					entity.GetEraseLevel();
				}
			}
		}

		////----------------------------------------------------------------------------
		public void MarkOriginalUndo(ref Entity e, bool bResetSelect)
		{
			if (e == null)
			{
				return;
			}
			MarkOriginal(ref e, bResetSelect);
		}
		////----------------------------------------------------------------------------
		public void MarkOriginal(ref Entity e, bool bResetSelect)
		{
			if (e == null)
			{
				return;
			}
			// mark the object as being oriniginal object
			e.MarkErased(-1);
			// reset the select flag
			if (bResetSelect)
			{
				e.SetSelected(false);
			}
			// mark the undo level only if this is an undoable image
			if (m_UndoRecord.m_OP == 2)
			{
				e.SetUndoGroup(m_UndoLevel);
			}
			if (m_UndoRecord.m_OP == 1)
			{
				e.SetUndoGroup(m_UndoLevel);
			}
		}
		////----------------------------------------------------------------------------
		// Note : this function now calls MarkObjectsPurged
		//
		// Warning : do not call this function if no new objects were added !!!!!!!!!!!!!!
		//           if you did you would purge undo objects in error.
		//
		public void AddNewUndo(ref EntList EntList, ref DBase DB)
		{
			// Purging happens before the new objects get their level, so they cannot be purged
			// themselves.
			PurgeObjects(false, ref DB); // MarkObjectsPurged has already been called by InitUndo(..)

			int EntListCount = EntList.Count;
			for (var i = 0; i < EntListCount; i++)
			{
				EntList[i].SetUndoLevel(m_UndoLevel);
			}

			DB.AddObjects(ref EntList);
		}

		////----------------------------------------------------------------------------
		// Note : this function now calls MarkObjectsPurged
		//
		// Warning : do not call this function if no new objects were added !!!!!!!!!!!!!!
		//           if you did you would purge undo objects in error.
		//
		public void AddNewUndo(ref Entity e, ref DBase DB)
		{
			PurgeObjects(false, ref DB); // MarkObjectsPurged has already been called by InitUndo(..)
			if (e == null)
			{
				return;
			}
			e.SetUndoLevel(m_UndoLevel);
			DB.Add(ref e);
		}
		////----------------------------------------------------------------------------
		public int GetUndoRecord(out CUndoRecord Rec, int UndoLevel)
		{
			Rec = new CUndoRecord();
			if (m_UndoA != null)
			{
				for (int i = m_UndoA.Count - 1; i >= 0; i--)
				{
					if (m_UndoA[i].m_Level == UndoLevel)
					{
						Rec = m_UndoA[i];
						return i;
					}
				}
			}
			return -1;
		}

		////----------------------------------------------------------------------------
		public void SetUndoRecord(int op, ref DBase DB)
		{
			// this function is only called by the Init for additive operations
			int index = GetUndoRecord(out m_UndoRecord, m_UndoLevel);
			// A record already at this level, left from an earlier undone action, is reused with
			// only its op replaced.
			if (index >= 0) // set the op only
			{
				m_UndoRecord.m_OP = op;
				m_UndoA[index] = m_UndoRecord;
			}
			else            // add a new record
			{
				m_UndoRecord.m_Level = m_UndoLevel;
				m_UndoRecord.m_OP = op;
				if (op == 0)
				{
					// For op 0 the record stores the end of drawing as the low mark of the added
					// objects.
					m_UndoRecord.m_LowWaterMark = DB.EndOfDrawing();
				}
				m_UndoA.Add(m_UndoRecord);
			}
		}

		////----------------------------------------------------------------------------
		public void Undo(ref EntList EntList, ref DBase DB)
		{
			PurgeObjects(false, ref DB);
			if (m_UndoLevel <= 0)
			{
				return; // nothing to undo
			}

			CUndoRecord Rec = new CUndoRecord();
			EntList TempEntList = new EntList();
			int nSize;
			int i = 0;
			int nEntListSize = EntList.Count;
			if (GetUndoRecord(out Rec, m_UndoLevel) >= 0)
			{
				// code to execute undo for ADD type undo record
				if (Rec.m_OP == 0)
				{
					nSize = nEntListSize - 1;

					for (i = nSize; i >= 0; i--)
					{
						Entity e = EntList[i];
						if (e.GetUndoLevel() == m_UndoLevel)
						{
							// this is a newly drawn object add it to the temp list
							TempEntList.Add(e);
						}
					}
					m_UndoLevel--;
				}
				else if (Rec.m_OP == 2) // code to execute undo for MODIFY type undo record
				{
					nSize = nEntListSize - 1;
					for (i = nSize; i >= 0; i--)
					{
						Entity e = EntList[i];
						if (e.GetUndoLevel() == m_UndoLevel)
						{
							// this is a newly drawn object add it to the temp list
							TempEntList.Add(e);
						}
						else if (e.GetUndoGroup() == m_UndoLevel)
						{
							e.MarkErased(0);
						}
					}
					m_UndoLevel--;
				}
				else if (Rec.m_OP == 1)
				{
					// code to execute undo for ERASE type undo record
					nSize = nEntListSize;
					for (i = 0; i < nSize; i++)
					{
						Entity e = EntList[i];
						if (e.GetUndoGroup() == m_UndoLevel)
						{
							e.MarkErased(0);
						}
					}
					m_UndoLevel--;
				}
			}
			// Objects are hidden only after the loop, so the list scan is not affected by the
			// changes.
			nSize = TempEntList.Count;
			for (i = 0; i < nSize; i++)
			{
				TempEntList[i].MarkErased(-1);
			}
		}

		////----------------------------------------------------------------------------
		public void Redo(ref EntList EntList, ref DBase DB)
		{
			PurgeObjects(false, ref DB);
			if (m_UndoLevel >= m_UndoMax) // nothing to redo
			{
				return;
			}
			CUndoRecord Rec = new CUndoRecord();
			EntList TempEntList = new EntList();
			int i;
			int nSize;
			int nEntListSize = EntList.Count;

			// The level is only raised if a record exists, so a gap in the records leaves it
			// unchanged.
			if (GetUndoRecord(out Rec, m_UndoLevel + 1) >= 0)
			{
				m_UndoLevel++;
				// code to execute Redo for ADD type undo record
				if (Rec.m_OP == 0)
				{
					nSize = nEntListSize - 1;
					for (i = nSize; i >= 0; i--)
					{
						Entity e = EntList[i];
						if (e.GetUndoLevel() == m_UndoLevel)
						{
							e.MarkErased(0);
						}
					}
				}
				else if (Rec.m_OP == 2) // code to execute Redo for MODIFY type undo record
				{
					nSize = nEntListSize - 1;
					for (i = nSize; i >= 0; i--)
					{
						Entity e = EntList[i];
						if (e.GetUndoLevel() == m_UndoLevel)
						{
							e.MarkErased(0);
						}
						else if (e.GetUndoGroup() == m_UndoLevel)
						{
							TempEntList.Add(e);
						}
					}
				}
				else if (Rec.m_OP == 1) // code to execute Redo for ERASE type undo record
				{
					nSize = nEntListSize;
					for (i = 0; i < nSize; i++)
					{
						Entity e = EntList[i];
						if (e.GetUndoGroup() == m_UndoLevel)
						{
							TempEntList.Add(e);
						}
					}
				}
			}
			nSize = TempEntList.Count;
			for (i = 0; i < nSize; i++)
			{
				TempEntList[i].MarkErased(-1);
			}
		}

		////----------------------------------------------------------------------------
		public bool IsUndoable()
		{
			return true;
		}

		////----------------------------------------------------------------------------
		public bool IsRedoable()
		{
			return true;
		}
		////----------------------------------------------------------------------------
		public int GetNextUndoOp()
		{
			if (GetUndoRecord(out CUndoRecord Rec, m_UndoLevel) >= 0)
			{
				return Rec.m_OP;
			}
			else
			{
				return -1;
			}
		}

		////----------------------------------------------------------------------------
		// when Begin() is called the operation is not recorded in the undo list
		// BeginOperation and EndOperation are used to call the serialization code
		// when ever this is called one instance in the undo list should be used.
		public void BeginOperation()
		{
			m_bBeginOp = true;
		}

		////----------------------------------------------------------------------------
		public void EndOperation()
		{
			m_bBeginOp = false;
		}

		////----------------------------------------------------------------------------
		public void SaveDatabaseToUndoBuffer(ref DBase DB)
		{
			m_UndoBuffer = new EntList();

			if (DB.FirstValid(out Entity o))
			{
				do
				{
					Matrix InitMatrix = new Matrix();
					Entity obj = o.Clone(InitMatrix);
					m_UndoBuffer.Add(ref obj);
				} while (DB.NextValid(out o));
			}
		}

		////----------------------------------------------------------------------------
		public void RestoreDatabaseFromUndoBuffer(ref DBase DB)
		{
			Matrix InitMatrix = new Matrix();
			DB.m_EntList.Clear();
			if (m_UndoBuffer.First(out Entity o))
			{
				do
				{
					Entity obj = o.Clone(InitMatrix);
					DB.m_EntList.Add(ref obj);
				} while (m_UndoBuffer.Next(out o));
			}
			m_UndoBuffer.Clear();
		}

		////----------------------------------------------------------------------------
		public void ClearUndoBuffer(ref DBase DB)
		{
			m_UndoBuffer.Clear();
		}

		public int m_UndoBase;
		public int m_UndoLevel;
		public int m_UndoMax;
		public bool m_bBeginOp;
		public CUndoRecord m_UndoRecord;
		public List<CUndoRecord> m_UndoA;
		public EntList m_UndoBuffer;
	} // UndoMgr
}
