// Stand-in for the licence library's com.softwarekey.Client.Compatibility.ProtectionPLUS4.PLUS4Methods: it works out
// the session and computer codes; no trigger code validates, as no key exists for this copy.
using System;
using System.Text;

namespace com.softwarekey.Client.Compatibility.ProtectionPLUS4
{
    public static class PLUS4Methods
    {
        private static readonly Random Session = new Random();

        // A new session code (User Code 1) each time it is asked for.
        public static int GenerateUserCode1Value()
        {
            lock (Session) return Session.Next(100000000, 1000000000);
        }

        // The computer code (User Code 2) of the machine name given: the same name always gives the same code,
        // in 1 .. 999,999,999 (letter case does not count).
        public static int GenerateUserCode2Value(string machineName)
        {
            if (string.IsNullOrEmpty(machineName)) return 0;
            uint hash = 2166136261;
            foreach (byte b in Encoding.UTF8.GetBytes(machineName.ToUpperInvariant()))
            {
                hash ^= b;
                hash *= 16777619;
            }
            return (int)(hash % 999999999u) + 1;
        }

        // Checks an activation (trigger) code against the session and computer codes. No key exists, so no code
        // validates: it returns False with every out value cleared.
        public static bool ValidateTriggerCode(int triggerCode, int regKey2, int userCode1, int userCode2, int seed,
            ref int triggerNumber, ref int triggerData, ref int trueCode)
        {
            triggerNumber = 0;
            triggerData = 0;
            trueCode = 0;
            return false;
        }
    }
}
