using System.IO;
using LanraTec.IO;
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

            Assert.Equal(new[] { Path.Combine(root, "a", "b", "deep.dif") }, found);
        }

        [Fact]
        public void VratCestuGivesFolderFileOrNotEnum()
        {
            var paths = new Paths();
            Assert.Equal("/mb/marble/data/interiors", paths.Vrat_Cestu("/mb", MBPaths.FMDInteriors));
            Assert.Equal("/mb/marble/client/ui/title.jpg", paths.Vrat_Cestu("/mb", MBPaths.IMGTitleIMG));
            Assert.Equal("Not Enum MBPath", paths.Vrat_Cestu("/mb", MBPaths.CCGemsConfig));
        }
    }

    static class TempFolder
    {
        public static string Make()
        {
            string path = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(path);
            return path;
        }
    }
}
