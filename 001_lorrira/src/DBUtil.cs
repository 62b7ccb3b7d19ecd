/*
 * Two lookups over the drawing database: counting insert entities that use a given name, and
 * reading an arc's geometry by handle.
 */
using System;

namespace lorrira
{
    public class DBUtil
    {
        /// <summary>
        /// Walks every entity that FirstValid and NextValid yield; kind 14 entities are cast to
        /// Insert2D and counted when the names match after both are upper-cased, so "door" and
        /// "DOOR" count alike.
        /// </summary>
        static public  int GetInsertCount(ref DBase DB, string Name)
        {
            Name = Name.ToUpper();
            int iCount=0;

            Entity e = null;
            if(DB.FirstValid(out e))
            {
                do
                {
                    if(e.GetKind() == 14)
                    {
                        string tmp = ((Insert2D)e).GetName().ToUpper();
                        if(Name == tmp)
                            iCount += 1;
                    }
                }while(DB.NextValid(out e)==true);
            }
            return iCount;
        }

        public static bool GetArcData(ref DBase DB, int Handle,
                out double CenterX, out double CenterY, out double Radius,
                out double StartAng, out double SpanAng)
        {
            Entity E = null;

            /* default in case of error */
            CenterX = CenterY = Radius = StartAng = SpanAng = 0.0;

            // On an unknown handle, a kind other than 8 (the kind cast to Arc2D) or a failed
            // ComputeArcData, the result is false and the center stays 0.
            if(DB.GetEntityByHandle(out E, Handle) == false)
                return false;
            if(E.GetKind() != 8)
                return false;

      		Point2D C = new Point2D();
		    Matrix m = new Matrix();

		    if(((Arc2D)E).ComputeArcData(out C, out Radius, out StartAng, out SpanAng, ref m) == true)
		    {
			    CenterX = C.x;
			    CenterY = C.y;
			    return true;
		    }
		    return false;
	    }
    }
}
