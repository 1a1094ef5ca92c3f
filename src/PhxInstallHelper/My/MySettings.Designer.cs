using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Configuration;

namespace PhxInstallHelper.My
{
    [CompilerGenerated]
    [GeneratedCode("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "18.8.0.0")]
    [EditorBrowsable(EditorBrowsableState.Advanced)]
    internal sealed partial class MySettings : ApplicationSettingsBase
    {
        private static MySettings defaultInstance = ((MySettings)(SettingsBase.Synchronized(new MySettings())));

        [DebuggerHidden]
        [DebuggerNonUserCode]
        public MySettings()
        {
        }

        public static MySettings Default
        {
            [DebuggerHidden]
            [DebuggerNonUserCode]
            get
            {
                return defaultInstance;
            }
        }
    }
}
