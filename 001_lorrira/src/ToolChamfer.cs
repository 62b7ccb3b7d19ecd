/*
 * Chamfers two lines picked in turn. A pick that finds nothing, or finds an entity whose kind is
 * not 1, steps m_State back so the click is repeated. The second valid pick passes both lines' end
 * points, both pick points and the two chamfer distances from DB.m_Vars to
 * GeomUtils.ComputeChamfer. On success the two lines are replaced by three clones in one undo
 * step.
 */
using System;

namespace lorrira {
    [Serializable]
    public class ToolChamfer : Tool
    {
		Entity m_ObjectToChamfer0;
		Entity m_ObjectToChamfer1;
		Point2D m_pick0;
		Point2D m_pick1;

		public ToolChamfer()
		{
			m_ObjectToChamfer0 = null;
			m_ObjectToChamfer1 = null;
			m_pick0 = new Point2D();
			m_pick1 = new Point2D();
		}

		public override void Init(ref DBase DB)
        {
            m_State = 0;
            m_StateCount = 2;
        }

        public override int GetID() {
            return 2137;
        }

		public override bool IsPointState()
		{
			return m_State >= 0;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			int state = IncState();

			switch (state)
			{
				case 0:
					m_pick0 = new Point2D(p);

					if (DB.FindObject(p, out m_ObjectToChamfer0))
					{
						if (m_ObjectToChamfer0.GetKind() != 1)
						{
							m_ObjectToChamfer0 = null;
							ToolMessage("Object must be a line, pick again.");
							m_State--;
						}
					}
					else
					{
						ToolMessage("Object not found, pick again.");
						m_State--;
					}
					break;
				case 1:
				{
					m_pick1 = new Point2D(p);

					if (DB.FindObject(p, out m_ObjectToChamfer1))
					{
						if (m_ObjectToChamfer1.GetKind() == 1)
						{
							Point2D l0_p0 = m_ObjectToChamfer0.GetPoint(0);

							Point2D l0_p1 = m_ObjectToChamfer0.GetPoint(1);

							Point2D pointingTo0 = new Point2D(m_pick0);      // p1

							Point2D l1_p0 = m_ObjectToChamfer1.GetPoint(0);     // p2

							Point2D l1_p1 = m_ObjectToChamfer1.GetPoint(1);     // p3

							Point2D pointingTo1 = new Point2D(m_pick1);      // p4

							Point2D p1 = new Point2D();

							Point2D p2 = new Point2D();

							Point2D p3 = new Point2D();

							Point2D p4 = new Point2D();

							double dist0 = DB.m_Vars.m_ChamferDist1;
							double dist1 = DB.m_Vars.m_ChamferDist2;

							// A true return gives four points: the new first line runs p1 to p2,
							// the connecting segment p2 to p4, and the new second line p3 to p4.
							// On a false return only a message is issued, and m_State is not
							// stepped back.
							if (GeomUtils.ComputeChamfer(l0_p0, l0_p1, pointingTo0, l1_p0, l1_p1, pointingTo1, dist0, dist1, out p1,
								out p2, out p3, out p4))
							{
								Matrix m = new Matrix();
                                Entity modifiedEntity0 = m_ObjectToChamfer0.Clone(m);
                                modifiedEntity0.SetPoint(0, p1);
                                modifiedEntity0.SetPoint(1, p2);

                                // The connecting segment starts as a copy of the first line, not
                                // as a fresh entity, before its end points are replaced.
                                Entity modifiedEntity1 = m_ObjectToChamfer0.Clone(m);
                                modifiedEntity1.SetPoint(0, p2);
                                modifiedEntity1.SetPoint(1, p4);

                                Entity modifiedEntity2 = m_ObjectToChamfer1.Clone(m);
                                modifiedEntity2.SetPoint(0, p3);
                                modifiedEntity2.SetPoint(1, p4);

								// Both originals are marked with a true flag and all three new
								// pieces are added under one InitUndo(2) record, so the whole
								// chamfer is a single undo step.
								DB.InitUndo(2);
								DB.MarkOriginalUndo(ref m_ObjectToChamfer0, true);
								DB.MarkOriginalUndo(ref m_ObjectToChamfer1, true);
								DB.AddNewUndo(ref modifiedEntity0);
								DB.AddNewUndo(ref modifiedEntity1);
								DB.AddNewUndo(ref modifiedEntity2);
							}
							else
							{
								ToolMessage("Chamfer could not be computed.");
							}
						}
						else
						{
							m_ObjectToChamfer1 = null;
							ToolMessage("Object must be a line pick again.");
							m_State--;
						}
					}
					else
					{
						ToolMessage("Object must be a line pick again.");
						m_State--;
					}

					break;
				}
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
		}

		public override string GetToolMessage()
		{
			string message = "";
			switch (m_State)
			{
				case 0:
					message = "Chamfer : Pick first line >";
					break;
				case 1:
					message = "Chamfer : Pick second line >";
					break;
			};
			return message;
		}
	};
}
