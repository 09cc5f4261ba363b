/*
 * The first argument picks one library demo: "io" lists FindFiles results for a folder and
 * extension, "ogg" converts an Ogg file with OggPlay.ToWav and prints where the WAV goes, "paths"
 * prints Vrat_Cestu for a folder and an MBPaths member name, and "mail" runs the three
 * communicator classes. A demo returns 0; anything else prints usage and returns 1.
 */
using System;
using System.IO;
using LanraTec.IO;
using PELMEZA.Ogg;
using PELMEZA.Paths;
using SimpleServerDB;

namespace Examples
{
    /// <summary>
    /// One short example for each library; the first argument picks the library.
    /// </summary>
    static class Program
    {
        [STAThread]
        static int Main(string[] args)
        {
            // With no arguments the switch sees "" and falls to the usage line; each case reads
            // its further arguments by index, so they must all be given.
            switch (args.Length > 0 ? args[0] : "")
            {
                case "io":
                    foreach (string file in new FindingFiles().FindFiles(args[1], args[2]))
                        Console.WriteLine(file);
                    return 0;
                case "ogg":
                    new OggPlay().ToWav(args[1]);
                    // The printed path is rebuilt from OggPlay.TempFLDR and the input's name with
                    // ".wav", matching the temp/oggrenders/<name>.wav file the tests read.
                    Console.WriteLine("Wrote " + Path.Combine(OggPlay.TempFLDR, Path.GetFileNameWithoutExtension(args[1]) + ".wav"));
                    return 0;
                case "paths":
                    // Enum.Parse takes the member name case-sensitively, such as "FMDInteriors";
                    // an unknown name throws ArgumentException.
                    Console.WriteLine(new Paths().Vrat_Cestu(args[1], (MBPaths)Enum.Parse(typeof(MBPaths), args[2])));
                    return 0;
                case "mail":
                    Console.WriteLine("ComunicatorV1.DownloadDBData: " + new ComunicatorV1().DownloadDBData(args[1], DataType.Email));
                    var v2 = new ComunicatorV2();
                    v2.Setup("http://www.mailrelay.example/", args[1], "");
                    Console.WriteLine("ComunicatorV2.Return: " + v2.Return(DataType.Email));
                    new ComunicatorV3().SendMail("Examples", args[1], args[2], args[3], true);
                    return 0;
                default:
                    Console.WriteLine("Examples io <folder> <extension> | ogg <file.ogg> | paths <game folder> <MBPaths member> | mail <to> <subject> <text>");
                    return 1;
            }
        }
    }
}
