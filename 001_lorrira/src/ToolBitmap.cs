using System;
using System.IO;
using System.Windows.Forms;

namespace lorrira
{
	/// <summary>
	/// Places an image (.bmp, .jpg or .png) between two clicked corners. The file is asked for at
	/// the first corner; with the tool dialogs off the previous image is placed again.
	/// </summary>
	[Serializable] public class ToolBitmap : Tool
	{
		Point2D m_p0;
		string m_FileName;

		public override void Init(ref DBase DB)
		{
			m_p0 = new Point2D();
			m_FileName = "";
			m_State = 0;
			m_StateCount = 2;
		}

		public override int GetID()
		{
			return 2025;
		}

		public override bool IsPointState()
		{
			return (m_State >= 0);
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch (IncState())
			{
				case 0:
					m_FileName = DB.m_PreviousImagePath;
					if (m_ShowDialog)
					{
						OpenFileDialog dialog = new OpenFileDialog();
						dialog.Multiselect = false;
						if (!String.IsNullOrEmpty(m_FileName))
							dialog.InitialDirectory = Path.GetDirectoryName(m_FileName);
						dialog.Filter = "Image Files|*.bmp;*.jpg;*.png";
						if (dialog.ShowDialog() != DialogResult.OK)
						{
							IAmDone();
							return;
						}
						m_FileName = dialog.FileName;
					}
					if (String.IsNullOrEmpty(m_FileName))
					{
						IAmDone();
						return;
					}
					DB.m_PreviousImagePath = m_FileName;
					m_p0 = p;
					AddRubberRect(m_p0, p, ref DB);
					break;

				case 1:
					// The image's lower-left point and sizes come from the two corners in either
					// order: (4,3) then (1,1) gives (1,1) with sizes 3 and 2.
					ClearRubberList(ref DB);
					Bitmap2D b = new Bitmap2D();
					b.SetPoint(0, new Point2D(Math.Min(m_p0.x, p.x), Math.Min(m_p0.y, p.y)));
					b.m_SizeX = Math.Abs(p.x - m_p0.x);
					b.m_SizeY = Math.Abs(p.y - m_p0.y);
					b.SetFilename(m_FileName);
					Entity e = b;
					AddRubber(ref e, ref DB);
					CompleteAddTool(ref DB);
					break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (m_State > 0)
			{
				UpdateRubberRect(m_p0, p, ref DB);
			}
		}

		public override string GetToolMessage()
		{
			String Msg = "";
			switch (m_State)
			{
				case 0:
					Msg = "Bitmap : Enter first corner >";
					break;
				case 1:
					Msg = "Bitmap : Enter second corner >";
					break;
			}
			return Msg;
		}
	}
}
