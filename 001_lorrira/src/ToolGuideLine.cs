using System;

namespace lorrira
{
	/// <summary>
	/// Two-click guide line: a line between the two points on the guides layer
	/// (LayerMgr.GUIDES), drawn with the current colour and line type.
	/// </summary>
	[Serializable] public class ToolGuideLine : Tool
	{
		Entity theLine;

		public override void Init(ref DBase DB)
		{
			theLine = new Line2D();
			m_State = 0;
			m_StateCount = 2;
		}

		public override int GetID()
		{
			return 2102;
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
					theLine.SetPoint(0, p);
					theLine.SetPoint(1, p);
					theLine.ApplyCurrentSettings(ref DB);
					theLine.SetLayer(LayerMgr.GUIDES);
					AddRubber(ref theLine, ref DB);
					break;
				case 1:
					theLine.SetPoint(1, p);
					// Keeps the guides layer, which CompleteAddTool would reset to the current one.
					CompleteAddToolKeepEntitySettings(ref DB);
					break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (m_State > 0)
			{
				theLine.SetPoint(1, p);
			}
		}

		public override string GetToolMessage()
		{
			string Msg = "";
			switch (m_State)
			{
				case 0:
					Msg = "Guide Line : Enter starting point >";
					break;
				case 1:
					Msg = "Guide Line : Enter end point >";
					break;
			}
			return Msg;
		}
	}
}
