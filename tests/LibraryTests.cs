/*
 * File-system tests of the three libraries. FindFiles must find a file two folders down and skip
 * other extensions; Vrat_Cestu must join the game folder with a member's path or give "Not Enum
 * MBPath"; OggPlay.ToWav must write a PCM WAV with the source's format, or throw and write
 * nothing. OggTests move the current folder to a fresh temp folder for each test, because ToWav's
 * output is read under temp/oggrenders relative to it, and restore it in Dispose. TempFolder.Make
 * gives each test its own empty folder.
 */
using System;
using System.IO;
using LanraTec.IO;
using PELMEZA.Ogg;
using PELMEZA.Paths;
using Xunit;

namespace MarbleBlastTools.Tests
{
    public class LibraryTests
    {
        [Fact]
        public void FindFilesLooksInEverySubfolderForTheExtension()
        {
            string root = TempFolder.Make();
            Directory.CreateDirectory(Path.Combine(root, "a", "b"));
            File.WriteAllText(Path.Combine(root, "a", "b", "deep.dif"), "");
            File.WriteAllText(Path.Combine(root, "a", "other.txt"), "");

            string[] found = new FindingFiles().FindFiles(root, ".dif");

            // The whole array is compared, so other.txt must be left out and deep.dif listed once.
            Assert.Equal(new[] { Path.Combine(root, "a", "b", "deep.dif") }, found);
        }

        [Fact]
        public void VratCestuGivesFolderFileOrNotEnum()
        {
            var paths = new Paths();
            // Folder members give a folder, picture members a file, and members with no path the
            // fixed text instead of a path.
            Assert.Equal("/mb/marble/data/interiors", paths.Vrat_Cestu("/mb", MBPaths.FMDInteriors));
            Assert.Equal("/mb/marble/client/ui/title.jpg", paths.Vrat_Cestu("/mb", MBPaths.IMGTitleIMG));
            Assert.Equal("Not Enum MBPath", paths.Vrat_Cestu("/mb", MBPaths.CCGemsConfig));
        }
    }

    public class OggTests : IDisposable
    {
        /// <summary>
        /// xUnit builds a new instance per test, so this captures the folder before the constructor
        /// changes it, and Dispose puts it back after each test.
        /// </summary>
        readonly string oldFolder = Environment.CurrentDirectory;

        public OggTests()
        {
            Environment.CurrentDirectory = TempFolder.Make();
        }

        public void Dispose()
        {
            Environment.CurrentDirectory = oldFolder;
        }

        [Fact]
        public void ToWavWritesPcmWithTheFilesRateChannelsAndLength()
        {
            new OggPlay().ToWav(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "tone.ogg"));

            using (var wav = new BinaryReader(File.OpenRead("temp/oggrenders/tone.wav")))
            {
                Assert.Equal("RIFF", new string(wav.ReadChars(4)));
                // The RIFF size is 36 header bytes after this field plus 4000 data bytes; at 8000
                // Hz mono that data length is what the source must give.
                Assert.Equal(36 + 4000, wav.ReadInt32());
                Assert.Equal("WAVEfmt ", new string(wav.ReadChars(8)));
                // The fmt chunk size is read past without a check.
                wav.ReadInt32();
                // Format tag 1 means PCM; the next value is the channel count, 1.
                Assert.Equal(1, wav.ReadInt16());
                Assert.Equal(1, wav.ReadInt16());
                Assert.Equal(8000, wav.ReadInt32());
                // Skips byte rate, block align, bits per sample and the "data" tag, landing on the
                // data size at offset 40.
                wav.BaseStream.Seek(40, SeekOrigin.Begin);
                Assert.Equal(4000, wav.ReadInt32());
                // 44 header bytes plus 4000 data bytes, with nothing after the data.
                Assert.Equal(44 + 4000, wav.BaseStream.Length);
            }
        }

        [Fact]
        public void ToWavThrowsOnAFileThatIsNotOggAndWritesNothing()
        {
            File.WriteAllText("notes.ogg", "not ogg");

            Assert.ThrowsAny<Exception>(() => new OggPlay().ToWav("notes.ogg"));
            // Checked relative to the temp current folder this test set up.
            Assert.False(File.Exists("temp/oggrenders/notes.wav"));
        }
    }

    static class TempFolder
    {
        public static string Make()
        {
            // GetRandomFileName gives a new name on each call, so tests don't share folders.
            string path = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(path);
            return path;
        }
    }
}
