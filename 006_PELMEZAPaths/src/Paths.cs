/*
 * Builds filesystem locations inside a game installation by appending a fixed forward-slash suffix
 * to a caller-supplied base folder. A caller passes the base folder and one MBPaths member to
 * Vrat_Cestu and gets back a folder or file path string. Nineteen members map to a suffix. Every
 * other member, and any integer cast to MBPaths that matches no member, yields the literal text
 * "Not Enum MBPath" rather than an exception, so callers must compare against that text before
 * using the result as a path.
 */
using System;

namespace PELMEZA.Paths
{
    /// <summary>
    /// Keys for Vrat_Cestu. Only some members resolve to a path; the rest fall through to the "Not
    /// Enum MBPath" result. Several members do not resolve to a folder at all: the IMG members and
    /// MarbleParctileSettings resolve to files.
    /// </summary>
    public enum MBPaths
    {
        /// <summary>
        /// No explicit values are assigned, so members number from 0 in declaration order.
        /// Inserting or reordering members shifts the integer of every member after it, which
        /// matters wherever these values are stored or cast from integers.
        /// </summary>
        FMDSound,
        FMDSkies,
        FMDShapes,
        FMDParticles,
        FMDMissions,
        FMDMBeginnerMisions,
        FMDMIntermediateMisions,
        FMDMAdvancedMissions,
        FMDMCustomMissions,
        FMDInteriors,
        FOLDERScripts_in_Marblefolder,
        FMSS_SERVER_Scripts_Scripts_in_MarbleFolder,
        FMCClient_Marblefolder,
        FMCUIClientUI_GAMEGUI,
        FMCSClientScripts_Marblefolder,
        FMCHHelpGUI,
        FMCEEditorUI,
        FMCDDemos,
        EditorGUI,
        GameExitGUI,
        EditorCursors_and_Scripts,
        Common_ClientFolder,
        MarbleSettings,
        MarbleParctileSettings,
        GameSettings,
        KeysBindSettings,
        DefaulValues,
        GamePreferences,
        EditorsCursors,
        EditorBind,
        MainFile_Marblefolder,
        CCBumpersConfig,
        CCButtonConfig,
        CCCameraConfig,
        CCFireworksConfig,
        CCGameConfig,
        CCGemsConfig,
        CCHazardsConfig,
        CCMarbleConfig,
        CCParctileMarbleConfig,
        CCPadsConfig,
        CCPowerupsConfig,
        CCPlatformPartConfig,
        CCTiggersConfig,
        IMGBackgroundIMG,
        IMGTitleIMG,
        IMGPresentsIMG,
        IMGProductionIMG,
        FMCUIWinGameGUI,
        FMCUIGameGUI,
        FMCUIGAMENumbers,
        FMCUIMainMenuGUI,
        FMCUILoadingLevelGUI,
        FMCUIOptionsGUI,
        FMCUILevelSelectGUI,
        ReadMEFile,
        LicenseFile,
        VersionFile,
        Autor_LanraTec,
        Version_ALPHA0_1,
        Copyright_LanraTec2010
    }
    public class Paths
    {
        /// <summary>
        /// Keeps no state, so one instance can serve any number of calls. The base folder is joined
        /// as given: nothing is trimmed, checked or normalised. A base of "C:/game/" gives
        /// "C:/game//common/client", and a null base is treated as empty by string concatenation,
        /// giving "/common/client". The slashes are always forward slashes, whatever the platform
        /// separator.
        /// </summary>
        public string Vrat_Cestu(string cesta_k_priecinku_Marble___Blast, MBPaths Premenna)
        {
            // Each branch tests one member and returns at once. The order of the branches
            // therefore does not change any result. Thirteen members in a row return the marker
            // text here, ahead of the first branch that builds a path.
            if (Premenna == MBPaths.CCBumpersConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.CCButtonConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.CCCameraConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.CCFireworksConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.CCGameConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.CCGemsConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.CCMarbleConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.CCPadsConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.CCParctileMarbleConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.CCPlatformPartConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.CCPowerupsConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.CCTiggersConfig)
            {
                
                return "Not Enum MBPath";
            }
             else if (Premenna == MBPaths.CCHazardsConfig)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.Common_ClientFolder)
            {
                // The only mapping placed under "common" besides FMCUIClientUI_GAMEGUI. Every
                // other built path sits under "marble".
                string Vystup = cesta_k_priecinku_Marble___Blast + "/common/client";

                return Vystup;


            }
            else if (Premenna == MBPaths.DefaulValues)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.EditorBind)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.EditorCursors_and_Scripts)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.EditorGUI)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.EditorsCursors)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.FMCClient_Marblefolder)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.FMCDDemos)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.FMCEEditorUI)
            {
                
                return "Not Enum MBPath";
            }
             else if (Premenna == MBPaths.FMCSClientScripts_Marblefolder)
            {
                // Example: a base of "D:/mb" gives "D:/mb/marble/client/scripts".
                string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/client/scripts";
                 return Vystup;
            }
             else if (Premenna == MBPaths.FMCUIClientUI_GAMEGUI)
            {
                 // Maps to "/common/ui", not to a folder under "marble/client" as the FMC prefix
                 // on nearby members might suggest. Callers get the shared UI folder.
                 string Vystup = cesta_k_priecinku_Marble___Blast + "/common/ui";
                 return Vystup;
            }
            else if (Premenna == MBPaths.FMCUIGameGUI)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.FMCUIGAMENumbers)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.FMCUILevelSelectGUI)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.FMCUILoadingLevelGUI)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.FMCUIMainMenuGUI)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.FMCUIOptionsGUI)
            {
                
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.FMCUIWinGameGUI)
            {
                
                return "Not Enum MBPath";
            }
             else if (Premenna == MBPaths.FMDInteriors)
            {
                // The FMD members all share the "/marble/data" prefix. Only their last segment
                // differs.
                string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/data/interiors";
                 return Vystup;
            }
             else if (Premenna == MBPaths.FMDMAdvancedMissions)
            {
                 // The four mission difficulty members each add one level below the
                 // "/marble/data/missions" folder that FMDMissions returns. For example, a base of
                 // "D:/mb" gives "D:/mb/marble/data/missions/advanced".
                 string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/data/missions/advanced";
                 return Vystup;
            }
             else if (Premenna == MBPaths.FMDMBeginnerMisions)
            {
                 string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/data/missions/beginner";
                 return Vystup;
            }
             else if (Premenna == MBPaths.FMDMCustomMissions)
            {
                 string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/data/missions/custom";
                 return Vystup;
            }
             else if (Premenna == MBPaths.FMDMissions)
            {
                 // The parent of the beginner, intermediate, advanced and custom folders returned
                 // by the neighbouring branches.
                 string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/data/missions";
                 return Vystup;
            }
             else if (Premenna == MBPaths.FMDMIntermediateMisions)
            {
                 string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/data/missions/intermediate";
                 return Vystup;
            }
             else if (Premenna == MBPaths.FMDParticles)
            {
                 string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/data/particles";
                 return Vystup;
            }
             else if (Premenna == MBPaths.FMDShapes)
            {
                 string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/data/shapes";
                 return Vystup;
            }
             else if (Premenna == MBPaths.FMDSkies)
            {
                 string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/data/skies";
                 return Vystup;
            }
             else if (Premenna == MBPaths.FMDSound)
            {
                 string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/data/sound";
                 return Vystup;
            }
            else if (Premenna == MBPaths.FMCHHelpGUI)
            {

                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.FMSS_SERVER_Scripts_Scripts_in_MarbleFolder)
            {

                // Also the folder that holds the file returned for MarbleParctileSettings.
                string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/server/scripts";
                return Vystup;
            }
            else if (Premenna == MBPaths.FOLDERScripts_in_Marblefolder)
            {

                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.GameExitGUI)
            {

                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.GamePreferences)
            {

                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.GameSettings)
            {

                return "Not Enum MBPath";
            }
             else if (Premenna == MBPaths.IMGBackgroundIMG)
            {

                // The four IMG branches return paths to single ".jpg" files, not folders. Code
                // that lists folder contents or creates directories must not treat these results
                // as directories.
                string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/client/ui/background.jpg";
                return Vystup;
            }
             else if (Premenna == MBPaths.IMGPresentsIMG)
            {

                string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/client/ui/presents.jpg";
                return Vystup;
            }
             else if (Premenna == MBPaths.IMGProductionIMG)
            {

                string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/client/ui/production.jpg";
                return Vystup;
            }
             else if (Premenna == MBPaths.IMGTitleIMG)
            {

                string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/client/ui/title.jpg";
                return Vystup;
            }
            else if (Premenna == MBPaths.KeysBindSettings)
            {

                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.MainFile_Marblefolder)
            {

                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.MarbleParctileSettings)
            {
                // Returns a script file path, "/marble/server/scripts/marble.cs", rather than a
                // folder. The suffix is the only thing that differs from
                // FMSS_SERVER_Scripts_Scripts_in_MarbleFolder.
                string Vystup = cesta_k_priecinku_Marble___Blast + "/marble/server/scripts/marble.cs";
                return Vystup;
                
            }
            else if (Premenna == MBPaths.MarbleSettings)
            {

                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.Autor_LanraTec)
            {
                return "Not Enum MBPath";
            }
            else if (Premenna == MBPaths.Version_ALPHA0_1)
            {
                return "Not Enum MBPath";
            }
            else
            {
                // Catches every member without an explicit branch. It also catches any integer
                // cast to MBPaths outside the declared range, such as (MBPaths)999, so no input
                // makes this method throw.
                return "Not Enum MBPath";
            }

            
        }
    }
}
