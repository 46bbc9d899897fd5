/*
 * Only these integer values cross COM; default(authentication_type) is AuthNone, 0.
 */
namespace LanraDex
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("F110262A-C270-4D3E-BEBD-BC6B48468D90")]
    public enum authentication_type
    {
        AuthLogin = 2,
        AuthNone = 0,
        AuthPlain = 3,
        AuthPOP = 1
    }
}
