// Stand-in for the map converter MarbleBlastMap2Dif.exe, which can't be had here.
// Started as: MarbleBlastMap2Dif -o <out folder> -t <texture folder> <file.map>
// Reads the map's entities and brushes, looks up each texture it names in the texture folder,
// prints each step and writes <out folder>/<map name>.dif holding what it found. An unreadable
// map or a missing out folder gives an error line and a non-zero exit code.
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Text.RegularExpressions;

namespace MarbleBlastMap2Dif
{
    static class Program
    {
        // A brush face: three points, then the texture's name.
        static readonly Regex Face = new Regex(@"^\(.*?\)\s*\(.*?\)\s*\(.*?\)\s*(\S+)");

        static int Main(string[] args)
        {
            string outDir = null, texDir = null, map = null;
            for (int i = 0; i < args.Length; i++)
            {
                if (args[i] == "-o" && i + 1 < args.Length) outDir = Local(args[++i]);
                else if (args[i] == "-t" && i + 1 < args.Length) texDir = Local(args[++i]);
                else map = Local(args[i]);
            }
            Console.WriteLine("MarbleBlastMap2Dif (stand-in)");
            if (outDir == null || !Directory.Exists(outDir))
                return Fail("out folder not found: " + outDir);
            if (map == null || !File.Exists(map))
                return Fail("cannot read map file: " + map);

            Console.WriteLine("Reading " + map);
            int depth = 0, entities = 0, brushes = 0;
            var textures = new SortedSet<string>(StringComparer.OrdinalIgnoreCase);
            foreach (string raw in File.ReadAllLines(map))
            {
                string line = raw.Trim();
                Match face = Face.Match(line);
                if (line == "{")
                {
                    depth++;
                    if (depth == 1) entities++;
                    else if (depth == 2) brushes++;
                }
                else if (line == "}") depth--;
                else if (depth == 2 && face.Success) textures.Add(face.Groups[1].Value);
                else if (depth == 0 && line.Length > 0 && !line.StartsWith("//"))
                    return Fail("not a map file: " + map);
                if (depth < 0 || depth > 2) return Fail("unbalanced braces in " + map);
            }
            if (depth != 0 || entities == 0) return Fail("no entities in " + map);
            Console.WriteLine("Entities: " + entities + ", brushes: " + brushes);

            var dif = new StringBuilder();
            dif.AppendLine("DIF (stand-in) from " + Path.GetFileName(map));
            dif.AppendLine("entities " + entities);
            dif.AppendLine("brushes " + brushes);
            foreach (string texture in textures)
            {
                string[] found = texDir != null && Directory.Exists(texDir)
                    ? Directory.GetFiles(texDir, texture + ".*") : new string[0];
                string where = found.Length > 0 ? found[0] : "missing";
                Console.WriteLine("Texture " + texture + ": " + where);
                dif.AppendLine("texture " + texture + " " + where);
            }
            string output = Path.Combine(outDir, Path.GetFileNameWithoutExtension(map) + ".dif");
            File.WriteAllText(output, dif.ToString());
            Console.WriteLine("Wrote " + output);
            return 0;
        }

        // The exporter joins folders with a backslash.
        static string Local(string path)
        {
            return path.Replace('\\', Path.DirectorySeparatorChar);
        }

        static int Fail(string message)
        {
            Console.WriteLine("Error: " + message);
            return 1;
        }
    }
}
