using System;
using System.IO;
using System.Text;
using NVorbis;

namespace PELMEZA.Ogg
{
    public class OggPlay
    {
        /// <summary>
        /// Relative path, so it resolves against the process's current working directory.
        /// </summary>
        public const string TempFLDR = "temp/oggrenders";

        /// <summary>
        /// Decodes an Ogg Vorbis file into a 16-bit PCM .wav of the same name in TempFLDR, with the
        /// file's sample rate and channels.
        /// </summary>
        public void ToWav(string file)
        {
            // The reader is opened first, so a file that isn't Ogg Vorbis throws before any .wav is made.
            using (var vorbis = new VorbisReader(file))
            {
                Directory.CreateDirectory(TempFLDR);
                string wav = Path.Combine(TempFLDR, Path.GetFileNameWithoutExtension(file) + ".wav");
                using (var writer = new BinaryWriter(File.Create(wav)))
                {
                    // The two sizes are written as 0 and filled in once the samples are written.
                    writer.Write(Encoding.ASCII.GetBytes("RIFF"));
                    writer.Write(0);
                    writer.Write(Encoding.ASCII.GetBytes("WAVEfmt "));
                    writer.Write(16);
                    writer.Write((short)1);
                    writer.Write((short)vorbis.Channels);
                    writer.Write(vorbis.SampleRate);
                    writer.Write(vorbis.SampleRate * vorbis.Channels * 2);
                    writer.Write((short)(vorbis.Channels * 2));
                    writer.Write((short)16);
                    writer.Write(Encoding.ASCII.GetBytes("data"));
                    writer.Write(0);

                    var buffer = new float[vorbis.SampleRate * vorbis.Channels];
                    int read;
                    while ((read = vorbis.ReadSamples(buffer, 0, buffer.Length)) > 0)
                    {
                        for (int i = 0; i < read; i++)
                            writer.Write((short)(Math.Max(-1f, Math.Min(1f, buffer[i])) * short.MaxValue));
                    }

                    int dataSize = (int)writer.BaseStream.Length - 44;
                    writer.Seek(4, SeekOrigin.Begin);
                    writer.Write(36 + dataSize);
                    writer.Seek(40, SeekOrigin.Begin);
                    writer.Write(dataSize);
                }
            }
        }
    }
}
