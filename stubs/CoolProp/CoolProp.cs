// Stand-in for the CoolProp thermophysical-property library (its .NET class CoolProp.CoolProp), which no
// package registry here serves. A fluid-property engine is not rebuilt: PropsSI, the one member the code
// calls (ZnetFunctions.TSat, a calculated-channel formula function), reports that the engine is missing.
using System;

namespace CoolProp
{
    public static class CoolProp
    {
        /// <summary>Property <paramref name="output"/> of <paramref name="fluidName"/> at two given state properties (SI units).</summary>
        public static double PropsSI(string output, string name1, double prop1, string name2, double prop2, string fluidName)
        {
            throw new NotSupportedException("CoolProp is not installed: no fluid properties for " + fluidName + ".");
        }
    }
}
