/*
 * Holds an X and Y that both start at -1.0, plus HasX and HasY flags.
 */
namespace lorrira
{
	public class PointInfo
	{
		public PointInfo()
		{
		}

		public double X = -1.0;
		public double Y = -1.0;
		public bool HasX;
		public bool HasY;
	} // PointInfo
}
