using System.Diagnostics;
using System.IO;
using Xunit;

namespace bRenamer.Tests
{
    public class ProgramTests
    {
        // Job 14: the update is moved over the existing program file.
        [Fact]
        public void MovesTheUpdateOverTheProgram()
        {
            string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(dir);
            string update = Path.Combine(dir, "program.update");
            string target = Path.Combine(dir, "program.txt");
            File.WriteAllText(update, "new");
            File.WriteAllText(target, "old");

            string exe = Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "bRenamer.exe");
            var info = new ProcessStartInfo(exe, "\"" + update + "\" \"" + target + "\"") { UseShellExecute = false, WorkingDirectory = dir };
            using (Process p = Process.Start(info))
            {
                Assert.True(p.WaitForExit(20000));
            }

            Assert.Equal("new", File.ReadAllText(target));
            Assert.False(File.Exists(update));
        }
    }
}
