/*
 * Hash set of unique Int32 kind values, behaving exactly as HashSet.
 */
using System;
using System.Collections.Generic;

namespace lorrira
{
    public class KindSet : HashSet<Int32>
    {
        public KindSet() : base() { }
    }
}
