namespace PELMEZA.Ogg
{
    public class OggPlay
    {
        /// <summary>
        /// Relative path, so it resolves against the process's current working directory.
        /// </summary>
        public const string TempFLDR = "temp/oggrenders";

        public void ToWav(string file)
        {
        }
    }
}
