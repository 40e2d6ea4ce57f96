using System;
using System.Collections.ObjectModel;
using Libreria;

namespace Prenotazioni.Model
{
    /// <summary>
    /// Hotel allotment contract header. Only bridator scalar properties raise change notifications; the
    /// two collections are plain auto-properties.
    /// </summary>
    [Serializable]
    public class Ctrhotel: ZENRELORModel
    {
        private int id;
        private string descrizione;
        private string colore;
        private bool? swserie;
        private string tipolistino;
        private bool? swobsoleto;
        public int Id { get => id; set { id = value; this.OnPropertyChanged("Id"); }}
        public string Descrizione { get => descrizione; set { descrizione = value; this.OnPropertyChanged("Descrizione"); }}
        public string Colore { get => colore; set { colore = value; this.OnPropertyChanged("Colore"); }}
        public bool? swSerie { get => swserie; set { swserie = value; this.OnPropertyChanged("swSerie"); }}
        public string TipoListino { get => tipolistino; set { tipolistino = value; this.OnPropertyChanged("TipoListino"); }}
        public bool? swObsoleto { get => swobsoleto; set { swobsoleto = value; this.OnPropertyChanged("swObsoleto"); }}
        /// <summary>
        /// Left null by the constructor, so callers must create or assign the collection before
        /// adding to it. Replacing the whole collection raises no notification.
        /// </summary>
        public ObservableCollection<Model.Ctrhotelriferimenti> ListaRiferimenti { get; set; }
        public ObservableCollection<Model.Ctrhoteldate> ListaDate { get; set; }
        public Ctrhotel()
        {
        }
    }

    /// <summary>
    /// Period start linked to a season by id. It has no end date, so any end is inferred from other
    /// data. It has no change notification.
    /// </summary>
    [Serializable]
    public class Ctrhoteldate { 
        public int Id { get; set; }
        public int IdCtrHotelStagioni { get; set; }
        public DateTime DataInizio { get; set; }

    }

    /// <summary>
    /// Season within a contract reference. It does not derive from the notifying base, so edits to
    /// bridator properties do not refresh bound views by themselves.
    /// </summary>
    [Serializable]
    public class Ctrhotelstagioni {
        public int Id { get; set; }
        public int IdCtrHotelRiferimenti { get; set; }
        public string Stagione { get; set; }
        /// <summary>
        /// Byte, so the release days are limited to 0 to 255.
        /// </summary>
        public byte? GiorniRelease { get; set; }
        public DateTime? DataRelease { get; set; }
        public int? IdCancellationPolicy { get; set; }
        /// <summary>
        /// All four lists start null and must be created before use.
        /// </summary>
        public ObservableCollection<Model.Ctrhoteldate> ListaDate { get; set; }
        public ObservableCollection<Model.Ctrhoteltipologie> ListaTipologie { get; set; }
        public ObservableCollection<Model.Ctrhoteladdebiti> ListaAddebiti { get; set; }
        public ObservableCollection<Model.Ctrhotelsconti> ListaSconti { get; set; }
    }

    /// <summary>
    /// Contract validity period with bridator seasons. Nothing here enforces that DataInizio is on or
    /// before DataFine.
    /// </summary>
    [Serializable]
    public class Ctrhotelriferimenti {
        public int Id { get; set; }
        public int IdCtrHotel { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public string Note { get; set; }
        public string NoteScarico { get; set; }
        public bool? swNoteScaricoArrivo { get; set; }
        public byte? GiornoArrivo { get; set; }
        public string Riferimento { get; set; }
        public ObservableCollection<Model.Ctrhotelstagioni> ListaStagioni { get; set; }
    }

    /// <summary>
    /// Room type allotment within a season, holding bridator per-service prices.
    /// </summary>
    [Serializable]
    public class Ctrhoteltipologie
    {
        public int Id { get; set; }
        public int IdCtrHotelStagioni { get; set; }
        public int IdTipologieRisorse { get; set; }
        /// <summary>
        /// NumeroCamere is a byte (0 to 255) while NumeroCamereGarantite is an int, so the
        /// guaranteed count can hold values the room count cannot.
        /// </summary>
        public byte? NumeroCamere { get; set; }
        public int? NumeroCamereGarantite { get; set; }
        public ObservableCollection<Model.Ctrhotelprezzi> ListaPrezzi { get; set; }

    }

    /// <summary>
    /// Prices for one service on one room type, one price per occupancy column plus the DUS price.
    /// A null price stays distinct from a price of zero.
    /// </summary>
    [Serializable]
    public class Ctrhotelprezzi
    {
        public int Id { get; set; }
        public int IdCtrHotelTipologie { get; set; }
        public int IdServizi { get; set; }
        public decimal? Prezzo1 { get; set; }
        public decimal? PrezzoDUS { get; set; }
        public decimal? Prezzo2 { get; set; }
        public decimal? Prezzo3 { get; set; }
        public decimal? Prezzo4 { get; set; }
        public decimal? Prezzo5 { get; set; }
        public decimal? ValorePasto { get; set; }

    }

    /// <summary>
    /// Charge tied to a season. It carries both the related object and bridator id, and nothing here
    /// keeps the two in step, so update both together.
    /// </summary>
    [Serializable]
    public class Ctrhoteladdebiti
    {
        public int Id { get; set; }
        public int IdCtrHotelStagioni { get; set; }
        public Model.Servizi Servizio { get; set; }
        public int IdServizi { get; set; }
        public Reparti Reparto { get; set; }
        public int IdReparti { get; set; }
        public byte? Giorno { get; set; }
        public byte? Periodicita { get; set; }
        public decimal? Valore { get; set; }
        public string Tipo { get; set; }
        public string Addebito { get; set; }
        public byte? Quantita { get; set; }
    }

    /// <summary>
    /// Discount or supplement tied to a season. Valore is non-nullable and defaults to 0, unlike
    /// the nullable values elsewhere. The object and bridator id are not kept in step automatically.
    /// </summary>
    [Serializable]
    public class Ctrhotelsconti
    {
        public int Id { get; set; }
        public int IdCtrHotelStagioni { get; set; }
        public Model.Scontisupplementi Sconto { get; set; }
        public int IdScontiSupplementi { get; set; }
        public decimal Valore { get; set; }
        public DateTime? DataScontoInizio { get; set; }
        public DateTime? DataScontoFine { get; set; }
        public int? MinimoNotti { get; set; }
        public int? GiorniAnticipo { get; set; }
        public int? GiornoInizio { get; set; }

    }
}
