using System.Diagnostics;
using System.IO;
using Xunit;

namespace bRenamer.Tests
{
    public class ProgramTests
    {
        // Runs bRenamer on the two files of a new folder; true when it ended in time.
        private static bool Run(string update, string target)
        {
            string exe = Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "bRenamer.exe");
            var info = new ProcessStartInfo(exe, "\"" + update + "\" \"" + target + "\"") { UseShellExecute = false, WorkingDirectory = Path.GetDirectoryName(target) };
            using (Process p = Process.Start(info))
            {
                if (p.WaitForExit(20000)) return true;
                p.Kill();
                return false;
            }
        }

        private static string NewFolder()
        {
            string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(dir);
            return dir;
        }

        // The update is moved over the existing program file.
        [Fact]
        public void MovesTheUpdateOverTheProgram()
        {
            string dir = NewFolder();
            string update = Path.Combine(dir, "program.update");
            string target = Path.Combine(dir, "program.txt");
            File.WriteAllText(update, "new");
            File.WriteAllText(target, "old");

            Assert.True(Run(update, target));

            Assert.Equal("new", File.ReadAllText(target));
            Assert.False(File.Exists(update));
        }

        // A missing update ends the run and leaves the program file as it was.
        [Fact]
        public void KeepsTheProgramWhenTheUpdateIsMissing()
        {
            string dir = NewFolder();
            string target = Path.Combine(dir, "program.txt");
            File.WriteAllText(target, "old");

            Assert.True(Run(Path.Combine(dir, "program.update"), target));

            Assert.Equal("old", File.ReadAllText(target));
        }
    }
}
