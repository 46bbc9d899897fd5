/*
 * Integer levels that cross COM; zero, and so the default value, is ImportanceNormal.
 */
namespace LanraDex
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("68CC1F52-8ED8-4DA5-B498-7A9802A68702")]
    public enum importance_level
    {
        ImportanceHigh = 2,
        ImportanceLow = 1,
        ImportanceNormal = 0
    }
}
