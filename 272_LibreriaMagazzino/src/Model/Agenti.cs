/*
 * Plain data holder with auto-implemented properties, no change notification and no validation.
 * Provvigioni and SubAgenti are collections of Agentiprovvigioni and Agentisubagenti objects, each
 * carrying its own IdAgente, and both read null until assigned.
 */
using System.Collections.ObjectModel;


namespace LibreriaMagazzino.Model
{
    public class Agenti 
    {

        public int Id { get; set; }
        public short IdAziende { get; set; }
        public int IdClifor { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string TipoAgente { get; set; }
        public string CalcoloProvvigioni { get; set; }

        public bool? swSenzaAccise { get; set; }

        public ObservableCollection<Agentiprovvigioni> Provvigioni { get; set; }

        public ObservableCollection<Agentisubagenti> SubAgenti { get; set; }

    }

}
