// Stand-in for Windows Installer's part in uninstalling FONT VIEWER, and no more: like Windows
// Installer it loads the setup's custom action assembly from the application folder in an
// application domain of its own, and calls Uninstall with a saved-state dictionary on each
// installer class marked RunInstaller(true).
//
//   mono WindowsInstaller.exe <application folder>/CustomAction.dll
using System;
using System.Collections;
using System.ComponentModel;
using System.Configuration.Install;
using System.IO;
using System.Reflection;

namespace WindowsInstaller
{
    public static class Program
    {
        public static void Main(string[] args)
        {
            Uninstall(args[0]);
        }

        public static void Uninstall(string customActionPath)
        {
            string path = Path.GetFullPath(customActionPath);
            AppDomain domain = AppDomain.CreateDomain("CustomAction", null,
                new AppDomainSetup { ApplicationBase = Path.GetDirectoryName(path) });
            try
            {
                Type runner = typeof(CustomActionRunner);
                ((CustomActionRunner)domain.CreateInstanceFromAndUnwrap(runner.Assembly.Location, runner.FullName)).Uninstall(path);
            }
            finally
            {
                AppDomain.Unload(domain);
            }
        }
    }

    /// <summary>Runs inside the custom action's application domain.</summary>
    public class CustomActionRunner : MarshalByRefObject
    {
        public void Uninstall(string path)
        {
            foreach (Type type in Assembly.LoadFrom(path).GetTypes())
            {
                var run = (RunInstallerAttribute)Attribute.GetCustomAttribute(type, typeof(RunInstallerAttribute));
                if (run != null && run.RunInstaller && typeof(Installer).IsAssignableFrom(type))
                    ((Installer)Activator.CreateInstance(type)).Uninstall(new Hashtable());
            }
        }
    }
}
