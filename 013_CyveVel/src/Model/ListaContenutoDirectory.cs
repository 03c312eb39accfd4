/*
 * Wrapper for the directory-read reply, from which GetContenutoDirectory returns the Files list.
 */
using System.Collections.Generic;

namespace CyveVel.Model
{
    class ListaContenutoDirectory
    {
        public List<ContenutoDirectory> Files { get; set; }
    }
}
