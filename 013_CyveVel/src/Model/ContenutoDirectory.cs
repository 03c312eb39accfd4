namespace CyveVel.Model
{
    /// <summary>
    /// One entry of a folder listing: a file or a folder of a project.
    /// </summary>
    public class ContenutoDirectory
    {
        public string Name { get; set; }
        public bool IsFile { get; set; }
        /// <summary>
        /// The entries of a folder, filled by the caller after listing it.
        /// </summary>
        public ContenutoDirectory[] Data { get; set; }
    }
}
