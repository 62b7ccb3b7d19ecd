namespace lorrira
{
    /// <summary>
    /// Tolerances, entity kinds and sizes used by the geometry routines in GeomUtils.
    /// </summary>
    public static class Constant
    {
        /// <summary>
        /// Distance under which two end points count as the same point when chaining and
        /// comparing entities.
        /// </summary>
        public const double PARALLEL_EPS = 0.001;
        /// <summary>
        /// Looser end point tolerance for neighbours that already touch in a chain.
        /// </summary>
        public const double LONG_PARALLEL_EPS = 0.01;
        /// <summary>
        /// Degree of the Bezier curves that are split by de Casteljau's construction.
        /// </summary>
        public const int DEGREE = 3;
        public const double TWOPI = Math2D.TWOPI;
        public const int kM_LINE = Entity.KIND_LINE;
        public const int kM_POINT = Entity.KIND_POINT;
        public const int kM_CIRCLE = Entity.KIND_CIRCLE;
        public const int kM_ARC = Entity.KIND_ARC;
        public const int kM_PARABOLA = Entity.KIND_PARABOLA;
        /// <summary>
        /// Chords of sampled curves shorter than this give no reliable direction.
        /// </summary>
        public const double SHORT_POINT_STEP_DIST = 0.01;
        /// <summary>
        /// A line or circle meets a circle in at most two points.
        /// </summary>
        public const int PointArrayElements = 2;
        /// <summary>
        /// Sampling step of curves offset point by point, as a fraction of their span.
        /// </summary>
        public const double ARC_PARALLEL_STEP_DEGREES = 0.01;
    }
}
