/*
 * Holds the data shapes for the wedding tableau: two plain id-and-description records and a
 * booking record whose properties are mostly backed by private fields. The booking derives from
 * Libreria.ZENRELORModel, and most of its setters call OnPropertyChanged with the property's own
 * name right after storing the value, so a bound view can refresh that one field. Nearly all
 * values are nullable, so an unloaded or absent value is null rather than a default. The view
 * model in the other file gets lists of these records from its provider and exposes them to the
 * page.
 */
using MatrimoniStati.Model;
using System;

namespace TableauMatrimoni.Model
{
    /// <summary>
    /// Plain record with no change notification. Changing Id or Descrizione on an instance that is
    /// already bound does not refresh the view. Only replacing the whole instance through the view
    /// model's notifying properties does.
    /// </summary>
    public class StrutturaRicettiva
    {
        public int Id { get; set; }

        public string? Descrizione { get; set; }
    }

    /// <summary>
    /// There is no equality override, so SalaCorrente in the view model compares instances by
    /// reference. Two Risorsa objects with the same Id and Codice still count as a change and
    /// trigger a redraw.
    /// </summary>
    public class Risorsa
    {
        public int Id { get; set; }

        public string? Codice { get; set; }

        public string? Descrizione { get; set; }
    }

    /// <summary>
    /// Each notifying setter stores the value first and then raises OnPropertyChanged(nameof(...)).
    /// The order means a handler reading the property sees the new value. Using nameof keeps the
    /// notification string in step if the property is renamed.
    /// </summary>
    public class Prenotazione : Libreria.ZENRELORModel
    {
        private int id;

        public int Id
        {
            get => id;
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private string? descrizione;

        public string? Descrizione
        {
            get => descrizione;
            set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }

        /// <summary>
        /// Foreign-key style ids are int? so that "not linked" is null rather than 0. Callers must
        /// check HasValue before use.
        /// </summary>
        private int? idstruttura;

        public int? IdStruttura
        {
            get => idstruttura;
            set { idstruttura = value; OnPropertyChanged(nameof(IdStruttura)); }
        }

        private int? idsala;

        public int? IdSala
        {
            get => idsala;
            set { idsala = value; OnPropertyChanged(nameof(IdSala)); }
        }

        /// <summary>
        /// All the dates are DateTime? for the same reason: an unset date is null, not
        /// DateTime.MinValue.
        /// </summary>
        private DateTime? dataopzionata;

        public DateTime? DataOpzionata
        {
            get => dataopzionata;
            set { dataopzionata = value; OnPropertyChanged(nameof(DataOpzionata)); }
        }

        private int? numeroospiti;

        public int? NumeroOspiti
        {
            get => numeroospiti;
            set { numeroospiti = value; OnPropertyChanged(nameof(NumeroOspiti)); }
        }

        /// <summary>
        /// The sw-prefixed flags are three-state bool?: null means not set, which is distinct from
        /// an explicit false.
        /// </summary>
        private bool? swritocivile;

        public bool? swRitoCivile
        {
            get => swritocivile;
            set
            { swritocivile = value; OnPropertyChanged(nameof(swRitoCivile)); }
        }

        private DateTime? datascadenzaopzione;

        public DateTime? DataScadenzaOpzione
        {
            get => datascadenzaopzione;
            set
            { datascadenzaopzione = value; OnPropertyChanged(nameof(DataScadenzaOpzione)); }
        }

        private string? referente1;

        public string? Referente1
        {
            get => referente1;
            set
            { referente1 = value; OnPropertyChanged(nameof(Referente1)); }
        }

        private string? referente2;

        public string? Referente2
        {
            get => referente2;
            set
            { referente2 = value; OnPropertyChanged(nameof(Referente2)); }
        }

        private string? struttura;

        public string? Struttura
        {
            get => struttura;
            set
            { struttura = value; OnPropertyChanged(nameof(Struttura)); }
        }

        private int? idevento;

        public int? IdEvento
        {
            get => idevento;
            set
            { idevento = value; OnPropertyChanged(nameof(IdEvento)); }
        }

        /// <summary>
        /// TableauMatrimoniVVM.CancellaEvento reads DataEvento.Value when building its confirmation
        /// text. A booking deleted on that path must therefore have this date set, or the call
        /// throws.
        /// </summary>
        private DateTime? dataevento;

        public DateTime? DataEvento
        {
            get => dataevento;
            set
            {
                dataevento = value;
            }
        }

        /// <summary>
        /// Unlike the dates, the time is a non-nullable TimeSpan. A booking with no time reads as
        /// TimeSpan.Zero (00:00), which cannot be told apart from an explicit midnight.
        /// </summary>
        private TimeSpan oraevento;

        public TimeSpan OraEvento
        {
            get => oraevento;
            set
            {
                oraevento = value;
                OnPropertyChanged(nameof(OraEvento));
            }
        }

        private bool? swlocationesclusiva;

        public bool? swLocationEsclusiva
        {
            get => swlocationesclusiva;
            set
            { swlocationesclusiva = value; OnPropertyChanged(nameof(swLocationEsclusiva)); }
        }

        private bool? swallestimentofloreale;

        public bool? swAllestimentoFloreale
        {
            get => swallestimentofloreale;
            set
            { swallestimentofloreale = value; OnPropertyChanged(nameof(swAllestimentoFloreale)); }
        }

        private bool? swintrattenimentomusicale;

        public bool? swIntrattenimentoMusicale
        {
            get => swintrattenimentomusicale;
            set
            { swintrattenimentomusicale = value; OnPropertyChanged(nameof(swIntrattenimentoMusicale)); }
        }

        private string? descrizionesala;

        public string? DescrizioneSala
        {
            get => descrizionesala;
            set
            { descrizionesala = value; OnPropertyChanged(nameof(DescrizioneSala)); }
        }

        private string? tipoevento;

        public string? TipoEvento
        {
            get => tipoevento;
            set
            { tipoevento = value; OnPropertyChanged(nameof(TipoEvento)); }
        }

        private string? stato;

        public string? Stato
        {
            get => stato;
            set
            { stato = value; OnPropertyChanged(nameof(Stato)); }
        }

        private string? descrizionestato;

        public string? DescrizioneStato
        {
            get => descrizionestato;
            set
            {
                descrizionestato = value;
            }
        }

        private int? ideventoorigine;

        public int? IdEventoOrigine
        {
            get => ideventoorigine;
            set
            {
                ideventoorigine = value;
                OnPropertyChanged(nameof(IdEventoOrigine));
            }
        }

        private DateTime? datarinvio;

        public DateTime? DataRinvio
        {
            get => datarinvio;
            set
            {
                datarinvio = value;
                OnPropertyChanged(nameof(DataRinvio));
            }
        }

        private string? altreinfo;

        public string? AltreInfo
        {
            get => altreinfo;
            set
            { altreinfo = value; OnPropertyChanged(nameof(AltreInfo)); }
        }

        private string? tipoorario;

        public string? TipoOrario
        {
            get => tipoorario;
            set
            { tipoorario = value; OnPropertyChanged(nameof(TipoOrario)); }
        }

        /// <summary>
        /// Auto-property with no backing field or notification. Its type comes from the
        /// MatrimoniStati.Model namespace imported at the top.
        /// </summary>
        public StatoContatto? StatoContatto { get; set; }
    }
}
