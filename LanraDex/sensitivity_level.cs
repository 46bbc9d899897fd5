/*
 * Integer levels 0 to 3 for the Sensitivity property, with SensitivityNormal as the zero default.
 */
namespace LanraDex
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("706C91E0-C341-4469-8319-C77C4453C4A4")]
    public enum sensitivity_level
    {
        SensitivityConfidential = 3,
        SensitivityNormal = 0,
        SensitivityPersonal = 1,
        SensitivityPrivate = 2
    }
}
