// A small stand-in for the VectorDraw library, written for this project: the named collections
// of a document (entities, layouts, text styles, images, lights, line types, blocks...).
using System;
using System.Collections.Generic;
using VectorDraw.Professional.vdObjects;
using VectorDraw.Professional.vdPrimaries;

namespace VectorDraw.Professional.vdCollections
{
    /// <summary>A list of objects looked up by name, case aside.</summary>
    public class vdNamedCollection<T> : List<T> where T : vdPrimary, new()
    {
        internal vdDocument Owner;

        public T FindName(string name)
        {
            return Find(o => string.Equals(o.Name, name, StringComparison.OrdinalIgnoreCase));
        }

        /// <summary>The object of that name, made and added when there is none.</summary>
        public T Add(string name)
        {
            var item = FindName(name);
            if (item != null) return item;
            item = new T { Name = name };
            item.SetUnRegisterDocument(Owner);
            base.Add(item);
            return item;
        }

        public bool AddItem(T item)
        {
            if (Contains(item)) return false;
            base.Add(item);
            return true;
        }

        public bool RemoveItem(T item) { return Remove(item); }
        public void RemoveAll() { Clear(); }
    }

    public class vdEntities : List<vdFigure>
    {
        public bool AddItem(vdFigure item)
        {
            if (item == null || Contains(item)) return false;
            Add(item);
            return true;
        }

        public bool RemoveItem(vdFigure item) { return Remove(item); }
        public void RemoveAll() { Clear(); }
    }

    public class vdLayouts : vdNamedCollection<vdLayout> { }
    public class vdBlocks : vdNamedCollection<vdBlock> { }
    public class vdLights : vdNamedCollection<vdLight> { }
    public class vdDimstyles : vdNamedCollection<vdDimstyle> { }
    public class vdHatchPatterns : vdNamedCollection<vdHatchPattern> { }

    public class vdTextstyles : vdNamedCollection<vdTextstyle>
    {
        /// <summary>The style texts use unless they name another.</summary>
        public vdTextstyle Standard { get { return Add("Standard"); } }
    }

    public class vdLineTypes : vdNamedCollection<vdLinetype>
    {
        /// <summary>A dashed line type whose dashes keep their size on screen.</summary>
        public vdLinetype DPIDash { get { return Add("DPIDash"); } }
    }

    public class vdImages : vdNamedCollection<vdImageDef>
    {
        /// <summary>The definition of an image file, loaded once per file name.</summary>
        public new vdImageDef Add(string fileName)
        {
            var def = Find(d => string.Equals(d.FileName, fileName, StringComparison.OrdinalIgnoreCase));
            if (def != null) return def;
            def = new vdImageDef(Owner) { FileName = fileName };
            base.Add(def);
            return def;
        }

        public new vdImageDef Add(vdImageDef def)
        {
            AddItem(def);
            return def;
        }
    }
}
