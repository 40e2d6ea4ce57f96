/*
 * Declares two plain id, code and description classes that use auto-properties and raise no change
 * notification. Bound views are not told when their values change.
 */
using Libreria;
using GestioneAnagrafica.Model;
using LibreriaPaghe.Model;
namespace Aziende.Model
    {
    public class Ufficifinanziari
        {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string CodiceBis { get; set; }
        public string Descrizione { get; set; }
        }
    public class TAppoggio
        {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        }
    }
