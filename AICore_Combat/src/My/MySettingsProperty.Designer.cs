namespace AICore_Combat.My
{
    [global::Microsoft.VisualBasic.CompilerServices.StandardModule()]
    [global::Microsoft.VisualBasic.HideModuleName()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    internal sealed class MySettingsProperty
    {
        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")]
        internal static global::AICore_Combat.My.MySettings Settings
        {
            get
            {
                return global::AICore_Combat.My.MySettings.Default;
            }
        }
    }
}
