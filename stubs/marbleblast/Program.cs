// Stand-in for the game marbleblast.exe, which can't be had here.
// Started as "marbleblast -test <name>.dif", it appends to console.log in its own folder what it
// was asked to test and whether marble/data/interiors/<name>.dif is there.
using System;
using System.IO;

namespace marbleblast
{
    static class Program
    {
        static void Main(string[] args)
        {
            string folder = AppDomain.CurrentDomain.BaseDirectory;
            string log = "Marble Blast (stand-in) started with: " + string.Join(" ", args) + Environment.NewLine;
            if (args.Length > 1 && args[0] == "-test")
            {
                string dif = Path.Combine(folder, "marble", "data", "interiors", args[1]);
                log += "Testing interior " + args[1] + ": " + (File.Exists(dif) ? "found" : "not found") + " at " + dif + Environment.NewLine;
            }
            File.AppendAllText(Path.Combine(folder, "console.log"), log);
        }
    }
}
