/*
 * Exposes the application's settings through a static Settings property whose getter returns
 * MySettings.Default each time it is read.
 */
using System.ComponentModel.Design; // the HelpKeywordAttribute class

namespace QuanoZa.My
{
	[global::System.Diagnostics.DebuggerNonUserCode]
    [global::Microsoft.VisualBasic.CompilerServices.StandardModule]
	[global::Microsoft.VisualBasic.HideModuleName]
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
}
