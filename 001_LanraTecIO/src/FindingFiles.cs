/*
 * Lists the paths of files under a directory and all its subdirectories whose names end with an
 * extension.
 */
namespace LanraTec.IO
{
    public class FindingFiles
    {
        public string[] FindFiles(string directory, string extension)
        {
            // The extension is appended to a wildcard, so "txt" without a dot would also match
            // "notestxt".
            var files = System.IO.Directory.GetFiles(directory, "*" + extension, System.IO.SearchOption.AllDirectories);

            return files;
        }
    }
}
