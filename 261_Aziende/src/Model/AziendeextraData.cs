/*
 * Three plain lookup classes that use auto-properties and raise no change notification.
 */
using Libreria;
namespace Aziende.Model
    {
    public class PianoDeiConti
        {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string Descrizione { get; set; }
        }

    public class CespitiGruppi
        {
        public int Id { get; set; }
        /// <summary>
        /// Despite its name, IdParent holds a CespitiGruppi object rather than an id, and it is
        /// null when no parent has been set.
        /// </summary>
        public CespitiGruppi IdParent { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        }

    public class Studio
        {
        public int Id { get; set; }
        public string RagionprineVane { get; set; }
        }
    }
