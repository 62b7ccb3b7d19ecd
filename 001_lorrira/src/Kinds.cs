namespace lorrira
{
    /// <summary>
    /// Entity kinds by the names of the DXF entities they are written as.
    /// </summary>
    public static class Kinds
    {
        public const int LINE = Entity.KIND_LINE;
        public const int POINT = Entity.KIND_POINT;
        public const int CIRCLE = Entity.KIND_CIRCLE;
        public const int TEXT = Entity.KIND_TEXT;
        public const int ARC = Entity.KIND_ARC;
        public const int INSERT = Entity.KIND_SYMBOL;
        public const int LWPOLYLINE = Entity.KIND_POLYLINE;
    }

    /// <summary>
    /// Entity kinds by the names of the entity classes.
    /// </summary>
    public static class Kind
    {
        public const int kLine2D = Entity.KIND_LINE;
        public const int kArc2D = Entity.KIND_ARC;
        public const int kInsert2D = Entity.KIND_SYMBOL;
    }

    /// <summary>
    /// Entity kinds as geometry types.
    /// </summary>
    public static class eGType
    {
        public const int kAC3DLINE = Entity.KIND_LINE;
        public const int kAC3DPOINT = Entity.KIND_POINT;
        public const int kAC3DCIRCLE = Entity.KIND_CIRCLE;
        public const int kAC3DARC = Entity.KIND_ARC;
        public const int kAC3DINSERT = Entity.KIND_SYMBOL;
    }

    /// <summary>
    /// Entity kinds; NONE filters nothing.
    /// </summary>
    public enum Typ
    {
        NONE = Entity.KIND_NONE,
        POINT2D = Entity.KIND_POINT,
        INSERT2D = Entity.KIND_SYMBOL,
        POLY2D = Entity.KIND_POLYLINE
    }

    public static class Constants
    {
        /// <summary>
        /// Entity kinds as the DXF writer names them. MTEXT has no entity class of its own.
        /// </summary>
        public enum enumEntityKind
        {
            LINE = Entity.KIND_LINE,
            POINT = Entity.KIND_POINT,
            CIRCLE = Entity.KIND_CIRCLE,
            TEXT = Entity.KIND_TEXT,
            ARC = Entity.KIND_ARC,
            INSERT = Entity.KIND_SYMBOL,
            PLINE_POLY = Entity.KIND_POLYLINE,
            BITMAP = Entity.KIND_BITMAP,
            MTEXT = 127
        }
    }

    /// <summary>
    /// Cursor types of a tool (Tool.GetCursor): 0 the arrow, 1 the cross hair.
    /// </summary>
    public static class ObjectCursor
    {
        public const int CrossHairSmall = 1;
    }
}
