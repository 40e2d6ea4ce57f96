using System.Collections.ObjectModel;

namespace GPVisualizzaDati.Model
{
    /// <summary>The month, company and activity whose computed days are shown.</summary>
    public class GPVisualizzaDati
    {
        public int MeseCorrente { get; set; }
        public int AnnoCorrente { get; set; }
        public GPCalcoloDati.Model.Aziende Azienda { get; set; }
        public AziendeAttivita Attivita { get; set; }
        public DateTime DataInizioMese { get; set; }
        public DateTime DataFineMese { get; set; }
    }

    public class AziendeAttivita
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
    }

    public class PresenzeCodici : GPCalcoloDati.Model.Presenzecodici
    {
    }

    /// <summary>A computed day as shown: the employee's name, the weekday and its state image.</summary>
    public class Gpdatigiornalieri : GPCalcoloDati.Model.Gpdatigiornalieri
    {
        public string RagionprineVane { get; set; }

        private string giorno;
        public string Giorno
        {
            get { return giorno; }
            set { giorno = value; OnPropertyChanged("Giorno"); }
        }

        private string stato;
        public string Stato
        {
            get { return stato; }
            set { stato = value; OnPropertyChanged("Stato"); }
        }
    }

    public class Gpdatigiornalieridettaglio : GPCalcoloDati.Model.Gpdatigiornalieridettaglio
    {
    }

    /// <summary>A day in the employee's month list, with up to two justification and five premium codes.</summary>
    public class GpdatigiornalieriPerDipendente : Gpdatigiornalieri
    {
        public int? IdGiustificativo1 { get; set; }
        public string DescrizioneGiustificativo1 { get; set; }
        public int? IdGiustificativo2 { get; set; }
        public string DescrizioneGiustificativo2 { get; set; }
        public int? IdMaggiorazione1 { get; set; }
        public string DescrizioneMaggiorazione1 { get; set; }
        public int? IdMaggiorazione2 { get; set; }
        public string DescrizioneMaggiorazione2 { get; set; }
        public int? IdMaggiorazione3 { get; set; }
        public string DescrizioneMaggiorazione3 { get; set; }
        public int? IdMaggiorazione4 { get; set; }
        public string DescrizioneMaggiorazione4 { get; set; }
        public int? IdMaggiorazione5 { get; set; }
        public string DescrizioneMaggiorazione5 { get; set; }
    }

    /// <summary>An employee's row of the month grid: one cell for each day.</summary>
    public class GPDatiDipendenti
    {
        public int IdRapportoLavoro { get; set; }
        public string RagionprineVane { get; set; }
        public ObservableCollection<GPDatiDipendentiGiorno> ListaGiorni { get; set; }
    }

    /// <summary>A day cell: the day of the month, the employment and the state image (none outside the employment).</summary>
    public class GPDatiDipendentiGiorno
    {
        public int Giorno { get; set; }
        public int IdRapportoLavoro { get; set; }
        public string RagionprineVane { get; set; }
        public string Stato { get; set; }
    }

    /// <summary>A premium field that shares its attendance code with another, to choose from.</summary>
    public class CodiciMaggiorazioniDuplicati
    {
        public string Campo { get; set; }
        public string Descrizione { get; set; }
    }
}
