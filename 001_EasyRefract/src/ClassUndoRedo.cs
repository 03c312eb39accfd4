/*
 * Keeps a linear history of the project's shot data as serialized byte snapshots. SalvaStato saves
 * the current data as a new state and drops any states that a redo could have reached. Undo and
 * redo move the index and deserialize the chosen snapshot back into the project. Each restore
 * builds new objects, so later edits never change a saved state.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Runtime.Serialization.Formatters.Binary;

namespace EasyRefract
{
    /// <summary>
    /// Saved states of the project's shots (traces, picks, geophone positions) to step back and
    /// forth through.
    /// </summary>
    internal static class ClassUndoRedo
    {
        /// <summary>
        /// Each entry is one BinaryFormatter image of the Hashtable that SalvaStato builds.
        /// </summary>
        private static List<byte[]> _stati = new List<byte[]>();
        /// <summary>
        /// Position of the current state; -1 when the history is empty.
        /// </summary>
        private static int _indice = -1;

        public static void SalvaStato()
        {
            if (ClassPub.Progetto == null)
                return;
            // Carica reads back the same keys, so the two methods must stay in step.
            Hashtable ht = new Hashtable();
            ht["fle"] = ClassPub.Progetto.fle;
            ht["fleFiltrate"] = ClassPub.Progetto.fleFiltrate;
            ht["fleVs2"] = ClassPub.Progetto.fleVs2;
            ht["pick"] = ClassPub.Progetto.pick;
            ht["x"] = ClassPub.Progetto.PosizioniXGeofoni;
            ht["z"] = ClassPub.Progetto.PosizioniZGeofoni;
            MemoryStream ms = new MemoryStream();
            // Every object reached from these values must be serializable, or Serialize throws.
            new BinaryFormatter().Serialize(ms, ht);
            // Drops the redo branch. For example, with 5 states and index 2 after two undos,
            // RemoveRange(3, 2) removes states 3 and 4, and the new state becomes index 3.
            _stati.RemoveRange(_indice + 1, _stati.Count - _indice - 1);
            _stati.Add(ms.ToArray());
            _indice = _stati.Count - 1;
        }

        public static bool CanUndo()
        {
            // State 0 is the oldest, so an undo needs at least one state before the current one.
            return _indice > 0;
        }

        public static bool CanRedo()
        {
            return _indice < _stati.Count - 1;
        }

        public static void CaricaStatoPassato()
        {
            // The index moves first, so Carica loads the state just before the current one.
            if (CanUndo())
                Carica(--_indice);
        }

        public static void CaricaStatoFuturo()
        {
            if (CanRedo())
                Carica(++_indice);
        }

        public static void Clear()
        {
            _stati.Clear();
            _indice = -1;
        }

        /// <summary>
        /// ClassPub.Progetto must not be null. The six project members are replaced with newly
        /// deserialized objects.
        /// </summary>
        private static void Carica(int i)
        {
            Hashtable ht = (Hashtable)new BinaryFormatter().Deserialize(new MemoryStream(_stati[i]));
            ClassPub.Progetto.fle = (List<FileStandard.SEG2.ClassSeg2>)ht["fle"];
            ClassPub.Progetto.fleFiltrate = (List<FileStandard.SEG2.ClassSeg2>)ht["fleFiltrate"];
            ClassPub.Progetto.fleVs2 = (List<FileStandard.SEG2.ClassSeg2>)ht["fleVs2"];
            ClassPub.Progetto.pick = (List<ClassPick>)ht["pick"];
            ClassPub.Progetto.PosizioniXGeofoni = (double[])ht["x"];
            ClassPub.Progetto.PosizioniZGeofoni = (double[])ht["z"];
        }
    }
}
