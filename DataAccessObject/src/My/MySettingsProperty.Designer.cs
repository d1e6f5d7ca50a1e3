namespace DataAccessObject.My {
    using System.Diagnostics;
    
    
    [global::Microsoft.VisualBasic.HideModuleNameAttribute()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    internal sealed class MySettingsProperty {
        
        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")]
        internal static global::DataAccessObject.My.MySettings Settings {
            get {
                return global::DataAccessObject.My.MySettings.Default;
            }
        }
    }
}
