/*
 * Scales the selection about a single clicked point by the factors m_ScaleX and m_ScaleY. When
 * both factors are zero, a ScaleDlg asks for them, and cancelling ends the tool. Otherwise the
 * stored factors are reused without asking. The matrix is built and committed in that same click
 * through CompleteModifyTool.
 */
using System;
using CADEngine.NET;

namespace lorrira
{
	[Serializable] public class ToolScale : Tool
	{
		private Point2D m_Down;
		private EntList m_Selected;

		public ToolScale()
		{
		}

		public override void Init(ref DBase DB)
		{
			m_State = 0;
			m_StateCount = 1;
			m_Down = new Point2D();
		}

		public override int GetID()
		{
			return 2229;
		}

		public override bool IsPointState()
		{
			return (m_State >= 0);
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			if(IncState() != 0) return;

			if ( !CopySelectedToRubber(ref DB) )
			{
				IAmDone("No Objects are Selected");
				return;
			}

			// Both factors being zero is the cue to ask; if only one is zero, the stored pair is
			// used as it stands.
			if(m_ScaleX == 0 && m_ScaleY == 0)
			{
				using (ScaleDlg dlg = new ScaleDlg())
				{
					if(dlg.ShowDialog() == System.Windows.Forms.DialogResult.OK)
					{
						m_ScaleX = dlg.GetScaleX();
						m_ScaleY = dlg.GetScaleY();
					}
					else
					{
						IAmDone();
						return;
					}
				}
			}
			
			DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
			m_Down = p;
			CalcRubberMatrix(p,ref DB);
			CompleteModifyTool(ref DB, ref m_Selected);
		}

		void CalcRubberMatrix(Point2D p,ref DBase DB)
		{
			if(m_State > 0)
			{
				m_RubberMatrix.Reset();
				m_RubberMatrix.ConcatTranslation(-m_Down);
				// Scaling is about m_Down; e.g. m_Down (1,1) with factors 2 and 3 maps point (2,2)
				// to (3,4).
				m_RubberMatrix.ConcatScale(m_ScaleX,m_ScaleY);
				m_RubberMatrix.ConcatTranslation(m_Down);
			}
		}
		
		public override String GetToolMessage()
		{
			String Msg = "";
			switch ( m_State )
			{
				case 0:
					Msg = "Rotate : Enter rotate point >";
					break;
				case 1:
					Msg = "Rotate : Enter angle >";
					break;
				default:
					break;
			}
			return Msg;
		} 
	}
}
