using System.Configuration;

namespace Marble_Blast_Mods_Creator.Properties
{
    /// <summary>
    /// The program's user settings, kept between starts.
    /// </summary>
    internal sealed class Settings : ApplicationSettingsBase
    {
        private static readonly Settings defaultInstance = (Settings)Synchronized(new Settings());

        public static Settings Default
        {
            get { return defaultInstance; }
        }

        /// <summary>
        /// The game's folder, as Paths.Vrat_Cestu takes it.
        /// </summary>
        [UserScopedSetting]
        [DefaultSettingValue("")]
        public string GameFolder
        {
            get { return (string)this["GameFolder"]; }
            set { this["GameFolder"] = value; }
        }
    }
}
