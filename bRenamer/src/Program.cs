/*
 * Replaces the file named by the second argument with the file named by the first. It retries
 * every 100 ms until the delete and then the move both succeed, then starts the replaced file; any
 * exception that reaches the outer handler is swallowed.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Threading;

namespace bRenamer
{
    internal class Program
    {
        private static void Main(string[] args)
        {
            try
            {
                // Without the update there is nothing to move, so the program file is left as it is.
                if (args.Length == 2 && File.Exists(args[0]))
                {
                    while (true)
                    {
                        Thread.Sleep(100);

                        try
                        {
                            // If the target cannot be deleted, for example because it is still in
                            // use, the move is skipped and the loop retries after the next pause.
                            File.Delete(args[1]);
                        }
                        catch (Exception)
                        {
                            continue;
                        }

                        try
                        {
                            // If the move fails, the loop repeats, including the delete.
                            File.Move(args[0], args[1]);
                            break;
                        }
                        catch (Exception)
                        {
                        }
                    }

                    Process.Start(args[1]);
                }
            }
            catch { }
        }
    }
}
