namespace EasyRefract
{
    /// <summary>
    /// The user's settings of the program, kept where Visual Basic keeps them.
    /// </summary>
    internal static class VbNetSettings
    {
        public static string GetSetting(string appName, string section, string key, string valoreDefault)
        {
            return Microsoft.VisualBasic.Interaction.GetSetting(appName, section, key, valoreDefault);
        }
    }
}
