/*
 * Holds two bindable records for contract transformations. SelezioneUnilav is a selectable row
 * with a person's details and the objects of their latest relationship and variant. TrasfUnilav
 * holds the values of one transformation, identified by IdVariante. Nothing here copies data from
 * one type to the other; that is left to the caller. Every setter except OrePartTime's stores the
 * value and then calls the inherited OnPropertyChanged.
 */
using Libreria;
using System;

namespace RapportiLavoro.Model
{
    #region TRASFORMAZIONE

    /// <summary>
    /// Selection row for contract transformations: one row per person, carrying the latest contract
    /// and bridator latest variant so a transformation can be built from them.
    /// </summary>
    public class SelezioneUnilav : ZENRELORModel
    {
        bool selezionato;
        /// <summary>
        /// A plain bool, so every new row starts unselected.
        /// </summary>
        public bool Selezionato
        {
            get { return this.selezionato; }
            set { this.selezionato = value; this.OnPropertyChanged("Selezionato"); }
        }

        string ragionprinevane;
        public string RagionprineVane
        {
            get { return this.ragionprinevane; }
            set { this.ragionprinevane = value; this.OnPropertyChanged("RagionprineVane"); }
        }

        Rapportilavorovarianti ultimovariante;
        /// <summary>
        /// Holds the object itself rather than its id, and stays null until it is assigned.
        /// </summary>
        public Rapportilavorovarianti UltimoVariante
        {
            get { return this.ultimovariante; }
            set { this.ultimovariante = value; this.OnPropertyChanged("IdUltimoVariante"); }
        }

        Rapportilavoro ultimorapporto;
        /// <summary>
        /// Holds the object rather than an id, like UltimoVariante, and is null until it is
        /// assigned.
        /// </summary>
        public Rapportilavoro UltimoRapporto
        {
            get { return this.ultimorapporto; }
            set { this.ultimorapporto = value; this.OnPropertyChanged("UltimoRapporto"); }
        }

        int idanagrafe;
        /// <summary>
        /// A plain int, so a row with no person assigned reads 0.
        /// </summary>
        public int IdAnagrafe
        {
            get { return this.idanagrafe; }
            set { this.idanagrafe = value; this.OnPropertyChanged("IdAnagrafe"); }
        }

        DateTime? datanascita;
        /// <summary>
        /// Nullable, so a missing birth date stays null rather than DateTime.MinValue.
        /// </summary>
        public DateTime? DataNascita
        {
            get { return this.datanascita; }
            set { this.datanascita = value; this.OnPropertyChanged("DataNascita"); }
        }

        string codicefiscale;
        public string CodiceFiscale
        {
            get { return this.codicefiscale; }
            set { this.codicefiscale = value; this.OnPropertyChanged("CodiceFiscale"); }
        }

        string mansione;

        public string Mansione
        {
            get { return this.mansione; }
            set { this.mansione = value; this.OnPropertyChanged("Mansione"); }
        }

        string tipologiacontrattuale;
        /// <summary>
        /// The same name also exists on TrasfUnilav; nothing here keeps the two values in step.
        /// </summary>
        public string TipologiaContrattuale
        {
            get { return this.tipologiacontrattuale; }
            set { this.tipologiacontrattuale = value; this.OnPropertyChanged("TipologiaContrattuale"); }
        }

        string qualificaprofessionale;
        public string QualificaProfessionale
        {
            get { return this.qualificaprofessionale; }
            set { this.qualificaprofessionale = value; this.OnPropertyChanged("QualificaProfessionale"); }
        }

    }

    /// <summary>
    /// Mixes non-nullable values (IdVariante, Decorrenza, IdQualifica, PartTime, DataFine) with
    /// nullable ones (IdApprendistato, IdLivello, OrePartTime). The non-nullable ones read as 0,
    /// false or DateTime.MinValue when never set, so from the value alone "unset" can't be told
    /// from a real zero.
    /// </summary>
    public class TrasfUnilav : ZENRELORModel
    {
        int idvariante;
        public int IdVariante
        {
            get { return this.idvariante; }
            set { this.idvariante = value; this.OnPropertyChanged("IdVariante"); }
        }

        private DateTime dcorrenza;
        /// <summary>
        /// The backing field is spelled dcorrenza, while the property and its notification use
        /// Decorrenza.
        /// </summary>
        public DateTime Decorrenza
        {
            get { return this.dcorrenza; }
            set { this.dcorrenza = value; this.OnPropertyChanged("Decorrenza"); }
        }

        private int idqualifica;
        public int IdQualifica
        {
            get { return this.idqualifica; }
            set { this.idqualifica = value; this.OnPropertyChanged("IdQualifica"); }
        }

        private string mansioni; // MANSIONI
        public string Mansioni
        {
            get { return this.mansioni; }
            set { this.mansioni = value; this.OnPropertyChanged("Mansioni"); }
        }

        private string codicetrasformazione;
        public string CodiceTrasformazione
        {
            get { return this.codicetrasformazione; }
            set { this.codicetrasformazione = value; this.OnPropertyChanged("CodiceTrasformazione"); }
        }

        string tipocontratto;
        public string TipoContratto
        {
            get { return this.tipocontratto; }
            set { this.tipocontratto = value; this.OnPropertyChanged("TipoContratto"); }
        }

        bool parttime;
        /// <summary>
        /// PartTime and OrePartTime are set independently; nothing here stops hours from being set
        /// while PartTime is false, or from being left null while it is true.
        /// </summary>
        public bool PartTime
        {
            get { return this.parttime; }
            set { this.parttime = value; this.OnPropertyChanged("PartTime"); }
        }

        int? idapprendistato;
        public int? IdApprendistato
        {
            get { return this.idapprendistato; }
            set { this.idapprendistato = value; this.OnPropertyChanged("IdApprendistato"); }
        }

        int? idlivello;
        public int? IdLivello
        {
            get { return this.idlivello; }
            set { this.idlivello = value; this.OnPropertyChanged("IdLivello"); }
        }

        decimal? oreparttime;
        /// <summary>
        /// This setter only stores the value and raises no change notification, unlike every other
        /// setter in this file.
        /// </summary>
        public decimal? OrePartTime
        {
            get { return this.oreparttime; }
            set { this.oreparttime = value; }
        }

        DateTime datafine;
        /// <summary>
        /// Non-nullable, so a transformation with no end date still carries DateTime.MinValue
        /// unless the caller sets one.
        /// </summary>
        public DateTime DataFine
        {
            get { return this.datafine; }
            set { this.datafine = value; this.OnPropertyChanged("DataFine"); }
        }

        string qualificaistat;
        public string QualificaIstat
        {
            get { return this.qualificaistat; }
            set { this.qualificaistat = value; this.OnPropertyChanged("QualificaIstat"); }
        }

        string tipologiacontrattuale;
        public string TipologiaContrattuale
        {
            get { return this.tipologiacontrattuale; }
            set { this.tipologiacontrattuale = value; this.OnPropertyChanged("TipologiaContrattuale"); }
        }

        string tipotrasformazione;
        public string TipoTrasformazione
        {
            get { return this.tipotrasformazione; }
            set { this.tipotrasformazione = value; this.OnPropertyChanged("TipoTrasformazione"); }
        }

        string tipoparttimeuniemens;
        /// <summary>
        /// LunghezzaMax(1) marks TipoParttimeUniemens as a single character; it is the only length
        /// tag in this file.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoParttimeUniemens
        {
            get { return this.tipoparttimeuniemens; }
            set { this.tipoparttimeuniemens = value; this.OnPropertyChanged("TipoParttimeUniemens"); }
        }

        string codiceluogolavoro;
        /// <summary>
        /// CodiceLuogoLavoro and IndirizzoLavoro are plain strings set independently, with no
        /// length tag or check here.
        /// </summary>
        public string CodiceLuogoLavoro
        {
            get { return this.codiceluogolavoro; }
            set { this.codiceluogolavoro = value; this.OnPropertyChanged("CodiceLuogoLavoro"); }
        }

        string indirizzolavoro;
        public string IndirizzoLavoro
        {
            get { return this.indirizzolavoro; }
            set { this.indirizzolavoro = value; this.OnPropertyChanged("IndirizzoLavoro"); }
        }


    }
    #endregion
}
