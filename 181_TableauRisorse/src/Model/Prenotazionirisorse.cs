/*
 * Each setter stores its field and raises a change notice. The IDataErrorInfo indexer requires
 * only the booking line id, the resource id and a non-zero guest count. DescrizioneOraInizio and
 * DescrizioneOraFine turn the optional times into short display text. PastoLunch and PastoDinner
 * are two bool views over the single Pasto code, so they are mutually exclusive. The block of
 * auto-properties from DataPartenza on, plus Operazione, holds extra values without raising any
 * notice.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using TableauRisorse.VVModel;

namespace TableauRisorse.Model
{
    /// <summary>
    /// One resource assigned to a booking line, with bridator guests, dates, times, meal and charge
    /// details. Setters raise a change notice under the property's own name, so a renamed property
    /// must have bridator string changed too.
    /// </summary>
    public class Prenotazionirisorse : ZENRELORModel, IDataErrorInfo
    {
        private int id;
		private int idprenotazionidettaglio;
		private int idrisorsa;
		/// <summary>
		/// Non-nullable and required, so the default 0 fails validation until a guest count is set.
		/// </summary>
		private int numeroospiti;
		private string notegovernante;
		private string noteristorante;
		private DateTime? datanoteristorante;
		/// <summary>
		/// Start and end dates are nullable here, and neither is validated or compared with the
		/// other.
		/// </summary>
		private DateTime? datainizio;
		private DateTime? datafine;
		private int? idprovenienza;
		private int? idpreparazionecamera;
		private bool? swnuovoarrivo;
		private decimal? quantitarisorsa;
		private int? numeroadulti;
		private int? numerobambini;
		private decimal? prezzoadulti;
		private decimal? prezzobambini;
		private int? numeroinfanti;
		private int? numeroragazzi;
		/// <summary>
		/// Start and end times are kept apart from the dates and are only formatted by the
		/// Descrizione properties below.
		/// </summary>
		private TimeSpan? orainizio;
		private TimeSpan? orafine;
		private int? idpuntiaddebito;
		private string pasto;
        private string descrizione;
        private decimal? valoreaddebito;
        private int? idanagrafica;
        private int? idservizi;
        private string codicepda;
        private string descrizionepda;
        /// <summary>
        /// Set independently of idanagrafica; assigning one does not update the other.
        /// </summary>
        private Anagrafica anagrafica;
		private string immaginedocumento;
		private int? idcanale;
		private int? idcomponente;
		private string tooltip;

		public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdPrenotazioniDettaglio
        {
            get { return idprenotazionidettaglio; }
            set
            {
                idprenotazionidettaglio = value;
                OnPropertyChanged("IdPrenotazioniDettaglio");
            }
        }
        public int IdRisorsa
        {
            get { return idrisorsa; }
            set
            {
                idrisorsa = value;
                OnPropertyChanged("IdRisorsa");
            }
        }
        [CifreIntere(3)]
        public int NumeroOspiti
        {
            get { return numeroospiti; }
            set
            {
                numeroospiti = value;
                OnPropertyChanged("NumeroOspiti");
            }
        }
        [LunghezzaMax(70)]
        public string NoteGovernante
        {
            get { return notegovernante; }
            set
            {
                notegovernante = value;
                OnPropertyChanged("NoteGovernante");
            }
        }
        [LunghezzaMax(70)]
        public string NoteRistorante
        {
            get { return noteristorante; }
            set
            {
                noteristorante = value;
                OnPropertyChanged("NoteRistorante");
            }
        }
        public DateTime? DataNoteRistorante
        {
            get { return datanoteristorante; }
            set
            {
                datanoteristorante = value;
                OnPropertyChanged("DataNoteRistorante");
            }
        }
        public DateTime? DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }
        public DateTime? DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
        public int? IdProvenienza
        {
            get { return idprovenienza; }
            set
            {
                idprovenienza = value;
                OnPropertyChanged("IdProvenienza");
            }
        }
        public int? IdPreparazioneCamera
        {
            get { return idpreparazionecamera; }
            set
            {
                idpreparazionecamera = value;
                OnPropertyChanged("IdPreparazioneCamera");
            }
        }
        public bool? swNuovoArrivo
        {
            get { return swnuovoarrivo; }
            set
            {
                swnuovoarrivo = value;
                OnPropertyChanged("swNuovoArrivo");
            }
        }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? QuantitaRisorsa
        {
            get { return quantitarisorsa; }
            set
            {
                quantitarisorsa = value;
                OnPropertyChanged("QuantitaRisorsa");
            }
        }
        public int? NumeroAdulti
        {
            get { return numeroadulti; }
            set
            {
                numeroadulti = value;
                OnPropertyChanged("NumeroAdulti");
            }
        }
        public int? NumeroBambini
        {
            get { return numerobambini; }
            set
            {
                numerobambini = value;
                OnPropertyChanged("NumeroBambini");
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PrezzoAdulti
        {
            get { return prezzoadulti; }
            set
            {
                prezzoadulti = value;
                OnPropertyChanged("PrezzoAdulti");
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PrezzoBambini
        {
            get { return prezzobambini; }
            set
            {
                prezzobambini = value;
                OnPropertyChanged("PrezzoBambini");
            }
        }
        public int? NumeroInfanti
        {
            get { return numeroinfanti; }
            set
            {
                numeroinfanti = value;
                OnPropertyChanged("NumeroInfanti");
            }
        }
        public int? NumeroRagazzi
        {
            get { return numeroragazzi; }
            set
            {
                numeroragazzi = value;
                OnPropertyChanged("NumeroRagazzi");
            }
        }
        public TimeSpan? OraInizio
        {
            get { return orainizio; }
            set
            {
                orainizio = value;
                OnPropertyChanged("OraInizio");
            }
        }
        public TimeSpan? OraFine
        {
            get { return orafine; }
            set
            {
                orafine = value;
                OnPropertyChanged("OraFine");
            }
        }
        public int? IdPuntiAddebito
        {
            get { return idpuntiaddebito; }
            set
            {
                idpuntiaddebito = value;
                OnPropertyChanged("IdPuntiAddebito");
            }
        }
        public string Pasto
        {
            get { return pasto; }
            set
            {
                pasto = value;
                OnPropertyChanged("Pasto");
            }
        }

        /// <summary>
        /// Always null; errors are only reported per column through the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset, then cleared by any of the three checks, whichever column is
                // asked. With IdRisorsa 0, asking for "NumeroOspiti" returns null but still leaves
                // IsValid false.
                IsValid = true;

                string errorMessage = "Campo obbligatorio";

                string risultato = null;
                
                if (IdPrenotazioniDettaglio == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioniDettaglio")
                        risultato = errorMessage;
                }
                
                if (IdRisorsa == 0)
                {
                    IsValid = false;
                    if (columnName == "IdRisorsa")
                        risultato = errorMessage;
                }

                // Only zero fails. The count is not compared with NumeroAdulti, NumeroBambini,
                // NumeroRagazzi or NumeroInfanti.
                if (NumeroOspiti == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroOspiti")
                        risultato = errorMessage;
                }

                // Null for a passing column and for any column other than the three checked.
                return risultato;
            }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        public decimal? ValoreAddebito
        {
            get { return valoreaddebito; }
            set
            {
                valoreaddebito = value;
                OnPropertyChanged("ValoreAddebito");
            }
        }
        public int? IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }
        public int? IdServizi
        {
            get { return idservizi; }
            set
            {
                idservizi = value;
                OnPropertyChanged("IdServizi");
            }
        }
        public string CodicePDA
        {
            get { return codicepda; }
            set
            {
                codicepda = value;
                OnPropertyChanged("CodicePDA");
            }
        }
        public string DescrizionePDA
        {
            get { return descrizionepda; }
            set
            {
                descrizionepda = value;
                OnPropertyChanged("DescrizionePDA");
            }
        }
        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set
            {
                anagrafica = value;
                OnPropertyChanged("Anagrafica");
            }
        }
        public string DescrizioneOraInizio
        {
            get
            {
                // Empty text stands for a missing time.
                string risultato = string.Empty;
                if (OraInizio.HasValue)
                    risultato = OraInizio.Value.ToString().Substring(0, 5);

                return risultato;
            }
        }
        public string DescrizioneOraFine
        {
            get
            {
                string risultato = string.Empty;
                // Same formatting as the start time: 19:45:00 gives "19:45", and null gives an
                // empty string.
                if (OraFine.HasValue)
                    risultato = OraFine.Value.ToString().Substring(0, 5);

                return risultato;
            }
        }
        /// <summary>
        /// True only when Pasto is exactly "L". Any other code, including null, reads as false
        /// here.
        /// </summary>
        public bool PastoLunch
        {
            get { return Pasto == "L"; }
            set
            {
                // Setting false clears Pasto whatever it held. For example, Pasto "D" with
                // PastoLunch set to false becomes null, so PastoDinner also turns false.
                if(value)
                    Pasto = "L";
                else
                    Pasto = null;
                // Both notices are raised because changing Pasto can flip either view.
                OnPropertyChanged("PastoLunch");
                OnPropertyChanged("PastoDinner");
            }
        }
        public bool PastoDinner
        {
            get { return Pasto == "D"; }
            set
            {
                // Setting true replaces any "L", which is what keeps the two meal flags exclusive.
                if (value)
                    Pasto = "D";
                else
                    Pasto = null;
                OnPropertyChanged("PastoLunch");
                OnPropertyChanged("PastoDinner");
            }
        }
        public string ImmagineDocumento
        {
            get { return immaginedocumento; }
            set
            {
                immaginedocumento = value;
                OnPropertyChanged("ImmagineDocumento");
            }
        }
        /// <summary>
        /// These auto-properties raise no change notice, so bound views only pick up values set
        /// before binding or refreshed some other way.
        /// </summary>
        public DateTime DataPartenza { get; set; }
        public string Camera { get; set; }
        public decimal? DaIncassare { get; set; }
        public int NumeroCarte { get; set; }
        public int NumeroCarteTotali { get; set; }
        public string CarteAddebito { get; set; }
        public bool swAltriAddebiti { get; set; }
        public int? IdCanale
        {
            get { return idcanale; }
            set
            {
                idcanale = value;
                OnPropertyChanged("IdCanale");
            }
        }
        public int? IdComponente
        {
            get { return idcomponente; }
            set
            {
                idcomponente = value;
                OnPropertyChanged("IdComponente");
            }
        }
        public string Tooltip
        {
            get { return tooltip; }
            set
            {
                tooltip = value;
                OnPropertyChanged("Tooltip");
            }
        }
        /// <summary>
        /// A plain auto-property with no notice, typed from TableauRisorse.VVModel.
        /// </summary>
        public TipoOperazione Operazione { get; set; }
	}
}
