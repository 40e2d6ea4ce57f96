/*
 * Export row for a contact: Id and IdAnagrafica share names with Referenti, and positions 3 to 8
 * share names and types with Anagrafica properties, with OrdineClasse Valore running 1 to 8.
 */
using ExportCPAzienda.Model;
using Libreria;

namespace ExportCPAzienda.Model
{
    public class Referentiexport
    {
        [OrdineClasse(Valore = 1)]
        public int Id { get; set; }
        [OrdineClasse(Valore = 2)]
        public int IdAnagrafica { get; set; }
        [OrdineClasse(Valore = 3)]
        public string Cognome { get; set; }
        [OrdineClasse(Valore = 4)]
        public string Nome { get; set; }
        [OrdineClasse(Valore = 5)]
        public string NumeroTelefono1 { get; set; }
        [OrdineClasse(Valore = 6)]
        public string NumeroCellulare { get; set; }
        [OrdineClasse(Valore = 7)]
        public string IndirizzoEmail { get; set; }
        [OrdineClasse(Valore = 8)]
        public string Annotazioni { get; set; }
    }
}
