/*
 * Fillets two lines picked in turn. Each pick must find an entity of kind 1, or m_State is stepped
 * back for a retry. The second valid pick passes both lines' end points, both pick points and
 * m_FilletRadius to GeomUtils.ComputeFillet, which returns new end points for each line plus the
 * arc center and two arc end points. Two clones and a new arc replace the lines in one undo step.
 */
using System;

namespace lorrira {
    [Serializable]
    public class ToolFillet : Tool
    {
		Entity m_ObjectToFillet0;
		Entity m_ObjectToFillet1;
		Point2D m_pick0;
		Point2D m_pick1;

		public ToolFillet()
		{
			m_ObjectToFillet0 = null;
			m_ObjectToFillet1 = null;
			m_pick0 = new Point2D();
			m_pick1 = new Point2D();
		}

		public override void Init(ref DBase DB)
        {
            m_State = 0;
            m_StateCount = 2;
        }

        public override int GetID() {
            return 2195;
        }


        public override bool IsPointState()
		{
			return m_State >= 0;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch (IncState())
			{
				case 0:
					m_pick0 = new Point2D(p);

					if (DB.FindObject(p, out m_ObjectToFillet0))
					{
						if (m_ObjectToFillet0.GetKind() != 1)
						{
							m_ObjectToFillet0 = null;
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

					if (DB.FindObject(p, out m_ObjectToFillet1))
					{
						if (m_ObjectToFillet1.GetKind() == 1)
						{
							Point2D l0_p0 = m_ObjectToFillet0.GetPoint(0);

							Point2D l0_p1 = m_ObjectToFillet0.GetPoint(1);

							Point2D pointingTo0 = m_pick0;      // p1

							Point2D l1_p0 = m_ObjectToFillet1.GetPoint(0);     // p2

							Point2D l1_p1 = m_ObjectToFillet1.GetPoint(1);     // p3

							Point2D pointingTo1 = m_pick1;      // p4

							// The radius is read when the second pick is made, not when the tool
							// starts.
							double radius = DB.m_Vars.m_FilletRadius;

							Point2D newFilletEndPoint0;
							Point2D newFilletEndPoint1;
                            Point2D filletArcCenter;
							Point2D filletArcEndPoint;
							Point2D filletArcEndPoint2;
                            Point2D newLineEndPoint0; 
                            Point2D newLineEndPoint1;

                            // When ComputeFillet returns false only a message is issued, and
                            // m_State is not stepped back.
                            if (GeomUtils.ComputeFillet(l0_p0, l0_p1, pointingTo0, l1_p0, l1_p1, pointingTo1, radius,
								out newFilletEndPoint0, out newFilletEndPoint1, out filletArcCenter, out filletArcEndPoint,
								out filletArcEndPoint2, out newLineEndPoint0, out newLineEndPoint1))
							{
								Matrix m = new Matrix();

                                Entity modifiedLine0 = m_ObjectToFillet0.Clone(m);
                                modifiedLine0.SetPoint(0, newFilletEndPoint0);
                                modifiedLine0.SetPoint(1, newFilletEndPoint1);

                                // The arc is created new rather than cloned, so
                                // AssignBaseProperties copies the base properties of the modified
                                // first line onto it. Its three points are then set to the center
                                // and the two arc end points, in that order.
                                Entity filletArc = new Arc2D();
                                filletArc.AssignBaseProperties(modifiedLine0);

                                filletArc.SetPoint(0, filletArcCenter);
                                filletArc.SetPoint(1, filletArcEndPoint);
                                filletArc.SetPoint(2, filletArcEndPoint2);


                                Entity modifiedLine1 = m_ObjectToFillet1.Clone(m);
                                modifiedLine1.SetPoint(0, newLineEndPoint0);
                                modifiedLine1.SetPoint(1, newLineEndPoint1);

								// Both originals are marked with a true flag and the line, arc and
								// line are added under one InitUndo(2) record, so the fillet is a
								// single undo step.
								DB.InitUndo(2);
								DB.MarkOriginalUndo(ref m_ObjectToFillet0, true);
								DB.MarkOriginalUndo(ref m_ObjectToFillet1, true);
								DB.AddNewUndo(ref modifiedLine0);
								DB.AddNewUndo(ref filletArc);
								DB.AddNewUndo(ref modifiedLine1);
							}
							else
							{
								ToolMessage("Fillet could not be computed.");
							}
						}
						else
						{
							m_ObjectToFillet1 = null;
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
                    message = "Fillet : Pick first line >";
                    break;
                case 1:
                    message = "Fillet : Pick second line >";
                    break;
            };

            return message;
		}
	};
}
