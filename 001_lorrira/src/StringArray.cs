/*
 * A list of strings with a GetCount helper that returns Count.
 */
using System;
using System.Collections.Generic;

namespace lorrira
{
    public class StringArray : List<String>
    {
        public int GetCount() { return this.Count; }
    }
}
