/*
 * Checks the uninstall step against a throwaway application folder: a font list present beforehand
 * is deleted, and a folder without one keeps exactly its files.
 */
using System.IO;
using Xunit;

namespace CustomAction.Tests
{
    public class UninstallTests
    {
        /// <summary>An application folder as the setup lays it out, with the custom action in it.</summary>
        private static string AppFolder()
        {
            string folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(folder);
            // The assembly that defines Installer is copied in as CustomAction.dll, so Uninstall
            // loads the installer classes from the folder under test.
            File.Copy(typeof(Installer).Assembly.Location, Path.Combine(folder, "CustomAction.dll"));
            return folder;
        }

        [Fact]
        public void UninstallDeletesTheFontListInTheApplicationFolder()
        {
            string folder = AppFolder();
            File.WriteAllText(Path.Combine(folder, "FontList.dat"), "DejaVu Serif\r\n");
            WindowsInstaller.Program.Uninstall(Path.Combine(folder, "CustomAction.dll"));
            Assert.False(File.Exists(Path.Combine(folder, "FontList.dat")));
        }

        [Fact]
        public void UninstallLeavesAFolderWithoutAFontListUntouched()
        {
            string folder = AppFolder();
            WindowsInstaller.Program.Uninstall(Path.Combine(folder, "CustomAction.dll"));
            // Comparing the whole file list shows nothing was added or removed, not only that the
            // DLL remains.
            Assert.Equal(new[] { Path.Combine(folder, "CustomAction.dll") }, Directory.GetFiles(folder));
        }
    }
}
