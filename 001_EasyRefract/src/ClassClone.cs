using System;
using System.Runtime.Serialization;
using System.Windows.Forms;

namespace EasyRefract
{
    /// <summary>
    /// Classe che consente la clonazione di una struttura
    /// </summary>
    class ClassClone
    {
        /// <summary>
        /// Metodo statico pubblico di tipo Generico
        /// </summary>
        /// <typeparam name="T"></typeparam>
        /// <param name="source"></param>
        /// <returns></returns>
        public static T Clone<T>(T source)
        {

            // verifica compatibilità del tipo di T
            if (!typeof(T).IsSerializable)
            {
                throw new ArgumentException("The type must be serializable.", "source");
            }

            // un riferimento nullo restituisce il valore di default
            if (Object.ReferenceEquals(source, null))
            {
                return default(T);
            }

            // dichiarazione e inizializzazione del formattatore
            IFormatter formatter = new System.Runtime.Serialization.Formatters.Binary.BinaryFormatter();

            // stream utilizzato per la clonazione della struttura, contente una rappresentazione binaria della istanza
            System.IO.Stream stream = new System.IO.MemoryStream();
            using (stream)
            {
                // serializza  l'istanza acquisita dallo stream
                formatter.Serialize(stream, source);


                // The stream is rewound after writing; without it Deserialize would read from the
                // end and fail.
                stream.Seek(0, System.IO.SeekOrigin.Begin);

                // deserializza lo stream nell'oggetto
                return (T)formatter.Deserialize(stream);

            }
        }
    }
}
