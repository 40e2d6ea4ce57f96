/*
 * Plain record of code, description, province and an optional validity range; its setters call no
 * OnPropertyChanged.
 */
namespace IstatHotel.Sicilia
{
    using System;
    using Libreria;
    public class ComuniSicilia
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Provincia { get; set; }

        public DateTime? DataInizioVal { get; set; }
        public DateTime? DataFineVal { get; set; }
    }
}
