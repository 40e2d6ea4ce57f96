/*
 * Data models for pension-fund contributions: ProfiloFondo holds a fund profile's nullable rates,
 * Fondo a fund, Azienda an employer, and DatoFondo one employee's contribution row for a month and
 * year. Fondo, DatoFondo and Azienda derive from ZENRELORModel, and most of their setters store
 * the value and then pass their own property name to OnPropertyChanged. The setters do not compare
 * old and new values, so an assignment notifies even when nothing changes. The properties written
 * as plain auto-properties raise no notification, so bindings miss later changes to them.
 */
using System;
using GestioneAnagrafica.Model;
using Libreria;
namespace QuoteFondo.Model
{
    /// <summary>
    /// Plain auto-properties with no change notification; each rate is nullable, so a missing rate
    /// stays null rather than becoming zero.
    /// </summary>
    public class ProfiloFondo
    {
        public int Id { get; set; }
        public decimal? PercentualeAzienda { get; set; }
        public decimal? PercentualeDipendente { get; set; }
        public decimal? PercentualeTfr { get; set; }
    }

    public class Fondo : ZENRELORModel
    {
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        private string codice;
        public string Codice { get => codice; set { codice = value; OnPropertyChanged(nameof(Codice)); } }
        private string descrizione;
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        /// <summary>
        /// Nullable, so a fund with no stored code keeps null instead of 0.
        /// </summary>
        private int? covip;
        public int? Covip { get => covip; set { covip = value; OnPropertyChanged(nameof(Covip)); } }
        /// <summary>
        /// Three-state flag: null means no value was stored and is not the same as false.
        /// </summary>
        private bool? swescludistampacumulativa;
        public bool? swEscludiStampaCumulativa { get => swescludistampacumulativa; set { swescludistampacumulativa = value; OnPropertyChanged(nameof(swEscludiStampaCumulativa)); } }
    }
    /// <summary>
    /// One row per employee per period, where Mese and Anno give the month and year the amounts
    /// belong to.
    /// </summary>
    public class DatoFondo : ZENRELORModel
    {      
        private int idazienda;
        public int IdAzienda { get  => idazienda; set { idazienda = value; OnPropertyChanged(nameof(IdAzienda)); } }
        private string azienda;
        public string Azienda { get => azienda; set { azienda = value; OnPropertyChanged(nameof(Azienda)); } }

        /// <summary>
        /// Setting Fondo notifies only Fondo, not the DescrizioneFondo that is computed from it.
        /// </summary>
        private Fondo fondo;
        public Fondo Fondo { get => fondo; set { fondo = value; OnPropertyChanged(nameof(Fondo)); } }

        /// <summary>
        /// Read-only and computed on each read; it gives an empty string while Fondo is unset and
        /// raises no change notification of bridator own, so bindings refresh it only when the whole row
        /// is re-read.
        /// </summary>
        public string DescrizioneFondo => Fondo != null ? Fondo.Descrizione : string.Empty;
        private string dipendente;
        public string Dipendente { get => dipendente; set { dipendente = value; OnPropertyChanged(nameof(Dipendente)); } }
        private string cognome;
        public string Cognome { get => cognome; set { cognome = value; OnPropertyChanged(nameof(Cognome)); } }
        private string nome;
        public string Nome { get => nome; set { nome = value; OnPropertyChanged(nameof(Nome)); } }
        private string sesso;
        public string Sesso { get => sesso; set { sesso = value; OnPropertyChanged(nameof(Sesso)); } }
        /// <summary>
        /// DataNascita and DataAssunzione are not nullable, so a row whose dates are never assigned
        /// reads DateTime.MinValue; DataLicenziamento is nullable and stays null when there is no
        /// end date.
        /// </summary>
        private DateTime datanascita;
        public DateTime DataNascita { get => datanascita; set { datanascita = value; OnPropertyChanged(nameof(DataNascita)); } }
        private DateTime dataassunzione;
        public DateTime DataAssunzione { get => dataassunzione; set { dataassunzione = value; OnPropertyChanged(nameof(DataAssunzione)); } }
        private DateTime? datalicenziamento;
        public DateTime? DataLicenziamento { get => datalicenziamento; set { datalicenziamento = value; OnPropertyChanged(nameof(DataLicenziamento)); } }
        private string codicefiscale;
        public string CodiceFiscale { get => codicefiscale; set { codicefiscale = value; OnPropertyChanged(nameof(CodiceFiscale)); } }
        private int mese;
        public int Mese { get => mese; set { mese = value; OnPropertyChanged(nameof(Mese)); } }
        private int anno;
        public int Anno { get => anno; set { anno = value; OnPropertyChanged(nameof(Anno)); } }
        /// <summary>
        /// All quota amounts are nullable, so an amount never set is null, not 0, and any sum over
        /// them must handle null.
        /// </summary>
        private decimal? quotadipendente;
        public decimal? QuotaDipendente { get => quotadipendente; set { quotadipendente = value; OnPropertyChanged(nameof(QuotaDipendente)); } }
        private decimal? quotaazienda;
        public decimal? QuotaAzienda { get => quotaazienda; set { quotaazienda = value; OnPropertyChanged(nameof(QuotaAzienda)); } }
        private decimal? quotaaziendapercentuale;
        public decimal? QuotaAziendaPercentuale { get => quotaaziendapercentuale; set { quotaaziendapercentuale = value; OnPropertyChanged(nameof(QuotaAziendaPercentuale)); } }
        private decimal? quotaaziendaimporto;
        public decimal? QuotaAziendaImporto { get => quotaaziendaimporto; set { quotaaziendaimporto = value; OnPropertyChanged(nameof(QuotaAziendaImporto)); } }
        private decimal? quotatfr;
        public decimal? QuotaTfr { get => quotatfr; set { quotatfr = value; OnPropertyChanged(nameof(QuotaTfr)); } }
        private string numeroiscrizione;
        public string NumeroIscrizione { get => numeroiscrizione; set { numeroiscrizione = value; OnPropertyChanged(nameof(NumeroIscrizione)); } }
        private int idprofilo;
        public int IdProfilo { get => idprofilo; set { idprofilo = value; OnPropertyChanged(nameof(IdProfilo)); } }
        private decimal? imponibiletfr;
        public decimal? ImponibileTfr { get => imponibiletfr; set { imponibiletfr = value; OnPropertyChanged(nameof(ImponibileTfr)); } }
        private string attivita;
        public string Attivita { get => attivita; set { attivita = value; OnPropertyChanged(nameof(Attivita)); } }
        /// <summary>
        /// These two are auto-properties that never call OnPropertyChanged, so a bound view does
        /// not refresh when they change.
        /// </summary>
        public decimal? PercentualePartTime { get; set; }
        public bool? swRiproporzionamento { get; set; }
    }
    /// <summary>
    /// Employer company; Descrizione and PartitaIva are copied from bridator registry record when
    /// loaded.
    /// </summary>
    public class Azienda : ZENRELORModel
    {
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        /// <summary>
        /// Codice is an int here, unlike the string Codice on Fondo.
        /// </summary>
        private int codice;
        public int Codice { get => codice; set { codice = value; OnPropertyChanged(nameof(Codice)); } }
        private string descrizione;
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        private string partitaiva;
        public string PartitaIva { get => partitaiva; set { partitaiva = value; OnPropertyChanged(nameof(PartitaIva)); } }
        /// <summary>
        /// An auto-property with no notification, so assigning a new Anagrafica does not refresh
        /// bindings.
        /// </summary>
        public Anagrafica Anagrafica { get; set; }
    }
}
