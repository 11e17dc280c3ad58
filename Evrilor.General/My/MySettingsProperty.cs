/*
 * Exposes the settings object MySettings.Default through a static Settings property that does
 * nothing but return it.
 */
namespace Evrilor.General.My;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.ComponentModel.Design;
using System.Diagnostics;

[StandardModule]
[HideModuleName]
[DebuggerNonUserCode]
    internal sealed class MySettingsProperty
    {
    [HelpKeyword("My.Settings")]
    internal static MySettings Settings
{
    get
    {
        return MySettings.Default;
    }
}
}
