/*
 * Holds one electronic-invoice record as a change-notifying model. Every property except Tipo and
 * Versione is backed by a private field, and its setter stores the value and then calls the
 * inherited OnPropertyChanged with the property name as a literal string. Length and digit bounds
 * are attached as Libreria attributes, but the setters never check them, so any enforcement
 * happens in code that reads those attributes. Nullable types let a record leave a column empty,
 * while non-nullable value types read 0, false or DateTime.MinValue until they are assigned.
 */
#pragma warning disable SA1310 // Field names must not contain underscore.
#pragma warning disable SA1118 // Parameter must not span multiple lines.

namespace FatturazioneElettronica.Model
{
    using System;
    using Libreria;

    // Class T_FatturazioneElettronica_fe: Fatturazione elettronica
    public class Tabellafe : ZENRELORModel
    {
        /// <summary>
        /// In this class the backing fields are written only inside their own setters, so every
        /// assignment goes through the notifying path; a direct field write added later would skip
        /// the notification.
        /// </summary>
        private int id;
        public int Id
        {
            get
            {
                return this.id;
            }

            // Every notifying setter follows the same two steps, store and then notify, with no
            // comparison against the old value, so assigning an identical value still raises the
            // event.
            set
            {
                this.id = value;
                // Notifying after the field is written means a handler that reads Id back sees the
                // new value. The name is a literal: renaming the property without changing this
                // string leaves listeners waiting on a name that no longer exists.
                this.OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Nullable, so a record can carry no IdStudio at all; readers must check HasValue before
        /// using Value.
        /// </summary>
        private int? idstudio;
        public int? IdStudio
        {
            get
            {
                return this.idstudio;
            }

            set
            {
                this.idstudio = value;
                this.OnPropertyChanged("IdStudio");
            }
        }

        private int esercizio;
        /// <summary>
        /// CifreIntere(4) is declared metadata only; the setter stores any int, including negatives
        /// or values with more than four digits.
        /// </summary>
        [CifreIntere(4)]
        public int Esercizio
        {
            get
            {
                return this.esercizio;
            }

            set
            {
                this.esercizio = value;
                this.OnPropertyChanged("Esercizio");
            }
        }

        private string provenienza;
        /// <summary>
        /// LunghezzaMax(2) is likewise only declared; the setter stores a longer string, or null,
        /// unchanged.
        /// </summary>
        [LunghezzaMax(2)]
        public string Provenienza
        {
            get
            {
                return this.provenienza;
            }

            set
            {
                this.provenienza = value;
                this.OnPropertyChanged("Provenienza");
            }
        }

        /// <summary>
        /// Unlike IdStudio and IdAnagrafica, this is a plain int, so a record that never had it set
        /// reads 0 rather than null.
        /// </summary>
        private int idprovenienza;
        public int IdProvenienza
        {
            get
            {
                return this.idprovenienza;
            }

            set
            {
                this.idprovenienza = value;
                this.OnPropertyChanged("IdProvenienza");
            }
        }

        private string utente;
        [LunghezzaMax(20)]
        public string Utente
        {
            get
            {
                return this.utente;
            }

            set
            {
                this.utente = value;
                this.OnPropertyChanged("Utente");
            }
        }

        private string nomefile;
        [LunghezzaMax(50)]
        public string NomeFile
        {
            get
            {
                return this.nomefile;
            }

            set
            {
                this.nomefile = value;
                this.OnPropertyChanged("NomeFile");
            }
        }

        /// <summary>
        /// DateTime is a value type, so until it is assigned DataOraCreazione reads
        /// DateTime.MinValue, not null.
        /// </summary>
        private DateTime dataoracreazione;
        public DateTime DataOraCreazione
        {
            get
            {
                return this.dataoracreazione;
            }

            set
            {
                this.dataoracreazione = value;
                this.OnPropertyChanged("DataOraCreazione");
            }
        }

        /// <summary>
        /// The sw flags are announced under their exact names with a lower-case first letter, for
        /// example "swInvio", and bindings must use that spelling.
        /// </summary>
        private bool swinvio;
        public bool swInvio
        {
            get
            {
                return this.swinvio;
            }

            set
            {
                this.swinvio = value;
                this.OnPropertyChanged("swInvio");
            }
        }

        private bool swconsegna;
        public bool swConsegna
        {
            get
            {
                return this.swconsegna;
            }

            set
            {
                this.swconsegna = value;
                this.OnPropertyChanged("swConsegna");
            }
        }

        /// <summary>
        /// DataDocumento has the same non-nullable default. Only DataOraInvio, DataOraIntermediario
        /// and DataOraRicezione are DateTime? and can hold null.
        /// </summary>
        private DateTime datadocumento;
        public DateTime DataDocumento
        {
            get
            {
                return this.datadocumento;
            }

            set
            {
                this.datadocumento = value;
                this.OnPropertyChanged("DataDocumento");
            }
        }

        private string numerodocumento;
        [LunghezzaMax(20)]
        public string NumeroDocumento
        {
            get
            {
                return this.numerodocumento;
            }

            set
            {
                this.numerodocumento = value;
                this.OnPropertyChanged("NumeroDocumento");
            }
        }

        private int? idanagrafica;
        public int? IdAnagrafica
        {
            get
            {
                return this.idanagrafica;
            }

            set
            {
                this.idanagrafica = value;
                this.OnPropertyChanged("IdAnagrafica");
            }
        }

        private string documentguid;
        [LunghezzaMax(50)]
        public string DocumentGuid
        {
            get
            {
                return this.documentguid;
            }

            set
            {
                this.documentguid = value;
                this.OnPropertyChanged("DocumentGuid");
            }
        }

        /// <summary>
        /// IdAzienda is a short (-32768 to 32767), so assigning it from an int needs an explicit
        /// cast, and a checked conversion of a larger value throws OverflowException.
        /// </summary>
        private short idazienda;
        public short IdAzienda
        {
            get
            {
                return this.idazienda;
            }

            set
            {
                this.idazienda = value;
                this.OnPropertyChanged("IdAzienda");
            }
        }

        private string riferimentoamministrazione;
        [LunghezzaMax(20)]
        public string RiferimentoAmministrazione
        {
            get
            {
                return this.riferimentoamministrazione;
            }

            set
            {
                this.riferimentoamministrazione = value;
                this.OnPropertyChanged("RiferimentoAmministrazione");
            }
        }

        private string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get
            {
                return this.descrizione;
            }

            set
            {
                this.descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }

        private string codicesdi;
        [LunghezzaMax(50)]
        public string CodiceSDI
        {
            get
            {
                return this.codicesdi;
            }

            set
            {
                this.codicesdi = value;
                this.OnPropertyChanged("CodiceSDI");
            }
        }

        /// <summary>
        /// This is a three-state flag: null, true and false are all distinct values. Code testing
        /// it must decide how null counts; for example, swImportato == true is false when the value
        /// is null.
        /// </summary>
        private bool? swimportato;
        public bool? swImportato
        {
            get
            {
                return this.swimportato;
            }

            set
            {
                this.swimportato = value;
                this.OnPropertyChanged("swImportato");
            }
        }

        private bool? swintermediario;
        public bool? swIntermediario
        {
            get
            {
                return this.swintermediario;
            }

            set
            {
                this.swintermediario = value;
                this.OnPropertyChanged("swIntermediario");
            }
        }

        /// <summary>
        /// Null here means no time has been recorded, and HasValue tells that apart from a real
        /// timestamp.
        /// </summary>
        private DateTime? dataorainvio;
        public DateTime? DataOraInvio
        {
            get
            {
                return this.dataorainvio;
            }

            set
            {
                this.dataorainvio = value;
                this.OnPropertyChanged("DataOraInvio");
            }
        }

        private DateTime? dataoraintermediario;
        public DateTime? DataOraIntermediario
        {
            get
            {
                return this.dataoraintermediario;
            }

            set
            {
                this.dataoraintermediario = value;
                this.OnPropertyChanged("DataOraIntermediario");
            }
        }

        private bool? swstampato;
        public bool? swStampato
        {
            get
            {
                return this.swstampato;
            }

            set
            {
                this.swstampato = value;
                this.OnPropertyChanged("swStampato");
            }
        }

        private DateTime? dataoraricezione;
        public DateTime? DataOraRicezione
        {
            get
            {
                return this.dataoraricezione;
            }

            set
            {
                this.dataoraricezione = value;
                this.OnPropertyChanged("DataOraRicezione");
            }
        }

        /// <summary>
        /// StatoConsegna declares a bound of 15, shorter than most text fields here, and the setter
        /// again does not check it.
        /// </summary>
        private string statoconsegna;
        [LunghezzaMax(15)]
        public string StatoConsegna
        {
            get
            {
                return this.statoconsegna;
            }

            set
            {
                this.statoconsegna = value;
                this.OnPropertyChanged("StatoConsegna");
            }
        }

        private int? idprimanota;
        public int? IdPrimanota
        {
            get
            {
                return this.idprimanota;
            }

            set
            {
                this.idprimanota = value;
                this.OnPropertyChanged("IdPrimanota");
            }
        }

        private string tipodocumento;
        [LunghezzaMax(2)]
        public string TipoDocumento
        {
            get
            {
                return this.tipodocumento;
            }

            set
            {
                this.tipodocumento = value;
                this.OnPropertyChanged("TipoDocumento");
            }
        }

        private bool? swallegato;
        public bool? swAllegato
        {
            get
            {
                return this.swallegato;
            }

            set
            {
                this.swallegato = value;
                this.OnPropertyChanged("swAllegato");
            }
        }

        private string tipodocumentofe;
        [LunghezzaMax(4)]
        public string TipoDocumentoFE
        {
            get
            {
                return this.tipodocumentofe;
            }

            set
            {
                this.tipodocumentofe = value;
                this.OnPropertyChanged("TipoDocumentoFE");
            }
        }

        private int? idmovimentomagazzino;
        public int? IdMovimentoMagazzino
        {
            get
            {
                return this.idmovimentomagazzino;
            }

            set
            {
                this.idmovimentomagazzino = value;
                this.OnPropertyChanged("IdMovimentoMagazzino");
            }
        }

        /// <summary>
        /// Selezione is non-nullable and has no attribute, so a new record starts with it false.
        /// </summary>
        private bool selezione;
        public bool Selezione
        {
            get
            {
                return this.selezione;
            }

            set
            {
                this.selezione = value;
                this.OnPropertyChanged("Selezione");
            }
        }

        /// <summary>
        /// From Azienda onward the string properties carry no LunghezzaMax attribute, so no
        /// attribute-driven length bound applies to them.
        /// </summary>
        private string azienda;
        public string Azienda
        {
            get
            {
                return this.azienda;
            }

            set
            {
                this.azienda = value;
                this.OnPropertyChanged("Azienda");
            }
        }

        private string ragionprinevane;
        public string RagionprineVane
        {
            get
            {
                return this.ragionprinevane;
            }

            set
            {
                this.ragionprinevane = value;
                this.OnPropertyChanged("RagionprineVane");
            }
        }

        /// <summary>
        /// Inviata is a string kept separately from the swInvio bool; setting one never changes the
        /// other.
        /// </summary>
        private string inviata;
        public string Inviata
        {
            get
            {
                return this.inviata;
            }

            set
            {
                this.inviata = value;
                this.OnPropertyChanged("Inviata");
            }
        }

        private string stampato;
        public string Stampato
        {
            get
            {
                return this.stampato;
            }

            set
            {
                this.stampato = value;
                this.OnPropertyChanged("Stampato");
            }
        }

        private string esitoconsegna;
        public string EsitoConsegna
        {
            get
            {
                return this.esitoconsegna;
            }

            set
            {
                this.esitoconsegna = value;
                this.OnPropertyChanged("EsitoConsegna");
            }
        }

        /// <summary>
        /// Tipo is an auto-property, so setting it raises no OnPropertyChanged, and a bound view
        /// shows the change only after some other refresh.
        /// </summary>
        public string Tipo{ get; set; }

        private string importato;
        public string Importato
        {
            get
            {
                return this.importato;
            }

            set
            {
                this.importato = value;
                this.OnPropertyChanged("Importato");
            }
        }

        private string allegato;
        public string Allegato
        {
            get
            {
                return this.allegato;
            }

            set
            {
                this.allegato = value;
                this.OnPropertyChanged("Allegato");
            }
        }

        private string partitaiva;
        public string PartitaIVA
        {
            get
            {
                return this.partitaiva;
            }

            set
            {
                this.partitaiva = value;
                this.OnPropertyChanged("PartitaIVA");
            }
        }

        /// <summary>
        /// decimal? keeps the total exact in its decimal digits and lets a record have no total
        /// (null) instead of 0.
        /// </summary>
        private decimal? totaledocumento;
        public decimal? TotaleDocumento
        {
            get
            {
                return this.totaledocumento;
            }

            set
            {
                this.totaledocumento = value;
                this.OnPropertyChanged("TotaleDocumento");
            }
        }

        /// <summary>
        /// Non-nullable int, so an unset GiorniInvio reads 0.
        /// </summary>
        private int giorniinvio;
        public int GiorniInvio
        {
            get
            {
                return this.giorniinvio;
            }

            set
            {
                this.giorniinvio = value;
                this.OnPropertyChanged("GiorniInvio");
            }
        }

        /// <summary>
        /// Versione, like Tipo, is an auto-property and raises no change notification when set.
        /// </summary>
        public string Versione{ get; set; }
    }
}
