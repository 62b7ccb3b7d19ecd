using System;

namespace lorrira
{
	/// <summary>
	/// Tilts the selection about the centre of its bounds by one step of one degree, counter-
	/// clockwise; the selection stays selected so the tilt can be repeated.
	/// </summary>
	[Serializable] public class ToolTiltPlus : Tool
	{
		private EntList m_Selected;

		public override void Init(ref DBase DB)
		{
			m_State = 0;
			m_StateCount = 0;
			if (!CopySelectedToRubber(ref DB))
			{
				IAmDone("No Objects are Selected");
				return;
			}

			DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
			Point2D Center = m_Selected.GetBounds(ref DB).Center();
			m_RubberMatrix.Reset();
			m_RubberMatrix.ConcatTranslation(-Center);
			m_RubberMatrix.ConcatRotation(GetTiltAngle());
			m_RubberMatrix.ConcatTranslation(Center);
			CompleteModifyTool(ref DB, ref m_Selected, true);
		}

		/// <summary>
		/// The step in radians, positive for counter-clockwise.
		/// </summary>
		protected virtual double GetTiltAngle()
		{
			return Math2D.DegToRad(1.0);
		}

		public override int GetID()
		{
			return 2245;
		}
	}

	/// <summary>
	/// The same tilt the other way: one degree clockwise.
	/// </summary>
	[Serializable] public class ToolTiltMinus : ToolTiltPlus
	{
		protected override double GetTiltAngle()
		{
			return -Math2D.DegToRad(1.0);
		}

		public override int GetID()
		{
			return 2246;
		}
	}
}
