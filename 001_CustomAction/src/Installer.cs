/*
 * Deletes FontList.dat from the directory given by My.MyProject.Application.Info once the base
 * uninstall has run, and shows any failure in a message box instead of throwing it.
 */
using System;
using System.Collections;
using System.IO;
using System.Configuration.Install;

namespace CustomAction
{
    [System.ComponentModel.RunInstaller(true)]
    public class Installer : System.Configuration.Install.Installer
    {
        public override void Uninstall(IDictionary savedState)
        {
            base.Uninstall(savedState);
            try
            {
                string FontInfoPath = My.MyProject.Application.Info.DirectoryPath + "\\FontList.dat";
                if (File.Exists(FontInfoPath)) File.Delete(FontInfoPath);
            }
            catch (Exception e)
            {
                // Catching here keeps a failed delete from propagating out of Uninstall.
                System.Windows.Forms.MessageBox.Show(e.Message);
            }
        }
    }
}
