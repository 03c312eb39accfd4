/*
 * Compile-time string constants for version numbering, product display names and library GUIDs.
 * The private version parts are concatenated into the public names and version strings, so
 * changing Major or Minor updates every string built from them.
 */
namespace vdVersionInfo
{
    internal static class Constants
    {
        /// <summary>
        /// Only reachable through the public constants built from them below.
        /// </summary>
        private const string Major = "8";
        private const string Minor = "8003";
        private const string RevisionMajor = "1";
        private const string RevisionBuild = "0";
        /// <summary>
        /// Holds the same text as Minor, but as a separate literal it does not follow a change to
        /// Minor.
        /// </summary>
        public const string build = "8003";

        //The product name.
        public const string VDFRAMECONTROL_WRAPPER = "_vdFrameComWrapper" + " (" + Major + @".x)";
        public const string VDGRIDCONTROL_WRAPPER = "_vdGripComWrapper" + " (" + Major + @".x)";
        public const string VDPROCONTROL_WRAPPER = "_vdProComWrapper" + " (" + Major + @".x)";
        public const string VDCOMMANDLINECONTROL_WRAPPER = "VectorDraw CommandLine Control" + " (" + Major + @".x)";
        public const string VDRAWCOMPONENTS = "VectorDraw Components" + " (" + Major + @".x)";

        /// <summary>
        /// Joins the four parts with dots, giving "8.8003.1.0".
        /// </summary>
        public const string Standard = Major + @"." + Minor + @"." + RevisionMajor + @"." + RevisionBuild;
        /// <summary>
        /// Built like Standard but with the first part fixed at 4, giving "4.8003.1.0".
        /// </summary>
        public const string Converter4 = "4." + Minor + @"." + RevisionMajor + @"." + RevisionBuild;

        /// <summary>
        /// Kept as const strings rather than Guid values, since only constants can appear in
        /// attribute arguments.
        /// </summary>
        public const string GUID_VECTRODRAW_ACTIONS_LIB = "963BC29C-6F91-433a-88ED-59F08D1C7141";
        public const string GUID_VECTRODRAW_GEOMETRY_LIB = "97F70494-3355-4d25-8A9B-26E5CD846E50";
        public const string GUID_VECTRODRAW_RENDER_LIB = "977F5B5D-8198-4f41-B2CB-25B742DF61ED";
        public const string GUID_VECTRODRAW_SERIALIZE_LIB = "729F1920-2308-4618-BB59-AA1B14342BE3";
        public const string GUID_VECTRODRAW_PROFESSIONAL_LIB = "CFF8A530-61BE-4416-8EB3-047160921536";
        public const string GUID_VECTRODRAW_VDRAWPRO5_LIB = "A30F13D7-6CF3-4a55-B871-C5450A3EB5AE";
        public const string GUID_VECTRODRAW_VDPROCONTROL_LIB = "9999A075-5AF6-4E1C-8942-FBF0FFFEC282";
        public const string GUID_VECTRODRAW_VDCOMMANDLINE_LIB = "bc0af5af-4600-4e90-910c-adda88e55613";
        public const string GUID_VECTRODRAW_VDSCROLLABLE_LIB = "146d8567-ab40-4a82-8fbb-ac2e92448ff5";
        public const string GUID_VECTRODRAW_VDROPERTYGRID_LIB = "3aeb0489-57c7-44ca-8728-1b0e590a7cad";
        public const string GUID_VECTRODRAW_VDRAY_LIB = "88f8ac51-c77d-43f0-a815-df89f35962fb";
    }
}
