/*
 * Keeps a 2D view transform between world coordinates and device pixels. The world window (wll,
 * wur) and the device rectangle (iwll, iwur) feed Recalc, which rebuilds the forward matrix and
 * its inverse. Recalc then rewrites the world corners to the area the device actually shows. Every
 * conversion method reads those cached matrices. Zoom and pan move the world corners and then call
 * SetWorld2D, so these methods rebuild the matrices after each view change. The default device
 * corners place the lower-left at y=300 and the upper-right at y=0, so world y grows upward while
 * screen y grows downward.
 */
namespace lorrira
{
    using System;
    using System.Drawing;

    public class Pipeline
    {
        /// <summary>
        /// These corners are public, but writing them directly leaves the matrices stale. A
        /// SetWorld2D, SetWorldWindow or SetRealWorldWindow call is needed to run Recalc.
        /// </summary>
        public Point2D wll;//world LL
        public Point2D wur;//world UR
        public Point2D iwll;//device LL
        public Point2D iwur;//device UR
        #region Data
        /// <summary>
        /// The matrices use a row-vector layout: x multiplies row 0, y multiplies row 1, and row 3
        /// holds the translation, as WorldToScreen shows.
        /// </summary>
        private Matrix mProjectToScreen; //current matrix
        private Matrix mScreenToProject; //current inverse matrix
        #endregion

        #region Methods
        /// <summary>
        /// Element [0][0] is the x factor from world units to pixels. The length overloads of
        /// ScreenToWorld and WorldToScreen use this same factor, so lengths are converted with the
        /// x scale only.
        /// </summary>
        public double GetViewScale() {
          return mProjectToScreen.m[0][0];
        }
        public Point GetScreenCenter() {
          BRect2D p = GetWorldWindow();
          return WorldToScreen(p.Center());
        }
        public int GetScreenWidth() {
          // Takes the absolute value because the corners can be ordered either way, as the flipped
          // default y shows. With the default corners both width and height are 300.
          int iw = (int)Math.Abs(iwur.x - iwll.x);
          if (iw < 0) {
            iw = 100;
          }

          return iw;
        }
        public int GetScreenHeight() {
          int ih = (int)Math.Abs(iwur.y - iwll.y);
          if (ih < 0) {
            ih = 100;
          }

          return ih;
        }
        /// <summary>
        /// Builds the bounds from the two stored corners rather than from the matrix, so the result
        /// reflects the last Recalc or any direct field write since.
        /// </summary>
        public BRect2D GetWorldWindow() { //return world bounds 
          BRect2D br = new BRect2D();
          br = br + wll;
          br = br + wur;
          return br;
        }
        /// <summary>
        /// Keeps the current device rectangle and never applies the five-percent shrink.
        /// </summary>
        public void SetWorldWindow(BRect2D br) {
          wll = br.LL(); wur = br.UR();
          SetWorld2D(iwll, iwur, wll, wur, false);
        }
        public Point2D GetWorldLL() {
          return wll;
        }
        public Point2D GetWorldUR() {
          return wur;
        }
        public Pipeline() {
          wll = new Point2D(0, 0);
          wur = new Point2D(100, 100);
          iwll = new Point2D(0, 300);
          iwur = new Point2D(300, 0);
          mProjectToScreen = new Matrix();
          mScreenToProject = new Matrix();

          Recalc();
        }
        /// <summary>
        /// The 10-by-10 default world is overwritten by br's Min and Max before Recalc runs.
        /// </summary>
        public Pipeline(BRect2D br) {
          wll = new Point2D(0, 0);
          wur = new Point2D(10, 10);
          iwll = new Point2D(0, 300);
          iwur = new Point2D(300, 0);
          mProjectToScreen = new Matrix();
          mScreenToProject = new Matrix();
          wll = br.Min(); wur = br.Max();

          Recalc();
        }
        void Recalc() {
          Recalc(false);
        }
        /// <summary>
        /// The steps must run in this order: the inverse is built from the new forward matrix
        /// before the device corners are mapped back. Mapping iwll and iwur through the inverse
        /// replaces the requested world window with the one the device rectangle really covers.
        /// </summary>
        void Recalc(bool tfFivePercentShrinkage) {
          mProjectToScreen.WorldToLogical(wll, wur, iwll, iwur, tfFivePercentShrinkage);
          mScreenToProject = Matrix.GetInvert(mProjectToScreen);
          wll = iwll * mScreenToProject;
          wur = iwur * mScreenToProject;
          // The mapped points are collected into a BRect2D, and its Min and Max are taken. This
          // leaves wll as the low corner and wur as the high one, whatever order the device
          // corners had.
          BRect2D b = new BRect2D();
          b = b + wll;
          b = b + wur;
          wll = b.Min(); wur = b.Max();
        }
        public void SetWorld2D(Point2D llIn, Point2D urIn, bool tfFivePercentShrinkage) { //set real world window
          SetWorld2D(iwll, iwur, llIn, urIn, tfFivePercentShrinkage);
        }
        public void SetWorld2D(Point2D illIn, Point2D iurIn, Point2D llIn, Point2D urIn) { //map window onto viewport
          SetWorld2D(illIn, iurIn, llIn, urIn, false);
        }
        public void SetWorld2D(Point2D illIn, Point2D iurIn, Point2D llIn, Point2D urIn, bool tfFivePercentShrinkage) {
          wll = llIn; wur = urIn;
          iwll = illIn; iwur = iurIn;
          Recalc(tfFivePercentShrinkage);
        }

        /// <summary>
        /// The casts truncate toward zero instead of rounding, so 12.9 becomes 12 and -0.5 becomes
        /// 0. WorldToScreenDouble keeps the fractional part.
        /// </summary>
        public Point WorldToScreen(Point2D p) {
          Point2D p1 = new Point2D();
          p1.x = p.x * mProjectToScreen.m[0][0] + p.y * mProjectToScreen.m[1][0] + mProjectToScreen.m[3][0];
          p1.y = p.x * mProjectToScreen.m[0][1] + p.y * mProjectToScreen.m[1][1] + mProjectToScreen.m[3][1];
          Point ip = new Point() { X = (int)p1.x, Y = (int)p1.y };
          return ip;
        }
        public Point2D WorldToScreenDouble(Point2D p) {
          Point2D p1 = new Point2D();
          p1.x = p.x * mProjectToScreen.m[0][0]
          + p.y * mProjectToScreen.m[1][0]
          + mProjectToScreen.m[3][0];
          p1.y = p.x * mProjectToScreen.m[0][1]
          + p.y * mProjectToScreen.m[1][1]
          + mProjectToScreen.m[3][1];
          return p1;
        }
        /// <summary>
        /// The rectangle's top-left and bottom-right corners are mapped to world points. With the
        /// flipped y axis, the top edge maps to the larger world y.
        /// </summary>
        public BRect2D ScreenToWorld(Rectangle r) {
          Point2D ll = ScreenToWorld(new Point(r.Left, r.Top));
          Point2D ur = ScreenToWorld(new Point(r.Right, r.Bottom));
          BRect2D r1 = new BRect2D(ll, ur);
          return r1;
        }
        public Point2D ScreenToWorld(Point ip) {
          return ip*mScreenToProject;
        }

        /// <summary>
        /// Converts a pixel length to world units by dividing by the x scale; for example, 20
        /// pixels at a scale of 4 gives 5. An input of 0 skips the division and returns 1.0.
        /// </summary>
        public double ScreenToWorld(int i) {
          double dw = 1.0;
          double di = (double)i;
          if (di != 0.0) { dw = di / mProjectToScreen.m[0][0]; }
          return dw;
        }
        public double ScreenToWorld(double i) {
          double dw = 1.0;
          dw = i / mProjectToScreen.m[0][0];
          return dw;
        }
        public int WorldToScreen(double d) {
          return (int)(d * mProjectToScreen.m[0][0]);
        }
        public double WorldToScreenDouble(double d) {
          return d * mProjectToScreen.m[0][0];
        }

        /// <summary>
        /// Scales the window about its midpoint: values above 1 widen it and values below 1 narrow
        /// it. For example, (0,0)-(100,100) with scale 0.5 becomes (25,25)-(75,75). The corners are
        /// edited in place, and then SetWorld2D rebuilds the matrices.
        /// </summary>
        public void ScaleView(double scale) {
          Point2D center = Math2D.MidPoint(wll, wur);
          wll.x = wll.x - center.x; wll.y = wll.y - center.y;
          wur.x = wur.x - center.x; wur.y = wur.y - center.y;
          wll.x = wll.x * scale; wll.y = wll.y * scale;
          wur.x = wur.x * scale; wur.y = wur.y * scale;
          wll.x = wll.x + center.x; wll.y = wll.y + center.y;
          wur.x = wur.x + center.x; wur.y = wur.y + center.y;
          SetWorld2D(iwll, iwur, wll, wur);
        }
        /// <summary>
        /// Keeps the device rectangle, as SetWorld2D(ll, ur, shrink) does.
        /// </summary>
        public void SetRealWorldWindow(Point2D ll, Point2D ur, bool tfFivePercentShrinkage) {
          wll = ll; wur = ur; Recalc(tfFivePercentShrinkage);
        }
        /// <summary>
        /// Shifts both corners by one offset, so the window keeps its size and its midpoint lands
        /// on Center. For example, (0,0)-(100,100) panned to (70,50) becomes (20,0)-(120,100).
        /// </summary>
        public void Pan(Point2D Center) {//set center of the world
          Point2D center = Math2D.MidPoint(wll, wur);
          Point2D delta = Center - center;
          wll.x = wll.x + delta.x; wll.y = wll.y + delta.y;
          wur.x = wur.x + delta.x; wur.y = wur.y + delta.y;
          SetWorld2D(iwll, iwur, wll, wur);
        }
        public void WorldToScreen(BRect2D br, out Point ll, out Point ur) {
          ll = WorldToScreen(br.LL());
          ur = WorldToScreen(br.UR());
        }
        #endregion
    }
}
