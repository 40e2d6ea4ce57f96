using System.Collections.ObjectModel;

namespace AnticipoPrenotazioni.Model
{
    /// <summary>
    /// A customer of the hotel (an agency, a company...), copied by name from its clifor row, with
    /// the name of its anagrafica.
    /// </summary>
    public class Clifor
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
    }

    /// <summary>
    /// A sales channel (Tipo "C") or market (Tipo "M"); the blank one, with Id 0, stands for all.
    /// </summary>
    public class Canali
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
    }

    public class Strutturericettive
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// A room type (tipologierisorse of Tipo "C").
    /// </summary>
    public class Tipologierisorse
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int? Ordine { get; set; }
        public bool? swObsoleto { get; set; }
    }

    /// <summary>
    /// A service (an articoli row) with its department shares.
    /// </summary>
    public class Servizi
    {
        public int Id { get; set; }
        public ObservableCollection<Serviziquote> ListaQuote { get; set; }
    }

    /// <summary>
    /// The daily share of each of the four departments in a service, per guest, valid from
    /// DataValidita (the row's DataDecorrenza) until the next row.
    /// </summary>
    public class Serviziquote
    {
        public decimal? QuotaReparto01 { get; set; }
        public decimal? QuotaReparto02 { get; set; }
        public decimal? QuotaReparto03 { get; set; }
        public decimal? QuotaReparto04 { get; set; }
        public DateTime DataValidita { get; set; }
    }
}
