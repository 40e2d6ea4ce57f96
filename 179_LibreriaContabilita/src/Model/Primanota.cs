/*
 * Holds one accounting registration as a bindable model. Every setter stores its field and raises
 * a change notice through the inherited OnPropertyChanged. The string indexer checks six required
 * fields and writes the overall result to the inherited IsValid flag. A few getters derive their
 * value instead of returning the stored field: Protocollo is built from the two VAT protocol
 * parts, Sbilancio from the debit and credit totals, and the two background brushes from
 * SbilancioIva. The registration's account rows and VAT rows hang off ListaConti and ListaIva,
 * which stay null until a caller assigns them.
 */
using System;
using System.ComponentModel;
using System.Collections.ObjectModel;
using Libreria;
using System.Windows.Media;
using System.Windows;

namespace LibreriaContabilita.Model
{ 
	public class Primanota : ZENRELORModel, IDataErrorInfo
	{
		#region Fields
		private int id;
		private short idazienda;
		private int idattivita;
		private int esercizio;
		private DateTime dataregistrazione;
		private int numeroregistrazione;
		private int idcausalecontabile;
		private string descrizionecausale;
		private string descrizioneregistrazione;
		private DateTime? datadocumento;
		private string numerodocumento;
		private int? protocolloiva;
		private int? protocolloivabis;
		private int? protocolloceeiva;
		private int? protocolloceeivabis;
		private DateTime? datacompetenza;
		private decimal? totaleregistrazione;
		private int? idcentrocosto;
		private int? idappaltocommessa;
		private int? idcantiere;
		private string codicepagamento;
		private string tipocontropartita;
		private int? contropartita;
		private int? idprimanotaivapercassa;
		private string tipoblacklist;
		private bool? swspesometro;
		private bool? swprotocollobloccato;
		private string swaperturachiusura;
		private string noleggioleasing;
		private bool? swautofattura;
		private bool? swsanmarino;
		private bool? swoperazioniturismo;
		private DateTime? dataincassopagamento;
		private int? protocolloincassipagamenti;
		private bool? swesclusionedatifattura;
		private string tipodocumento;
		private string nomefileinviodatifatture;
		private int? progressivoinviodatifatture;
		private DateTime? dataricezionedocumento;
		private DateTime? dataregistroiva;
		private string nomefilexmlfe;
		private DateTime? datafeestero;
		private string numerofeestero;
		private bool? swreversecharge;
		private string competenzaiva;
		private bool? swacquistiventilazione;
		private bool? swivadifferita;
		private string aggiornamentoiva;
		private string descrizionepartita;
        /// <summary>
        /// Cache behind Protocollo. Its getter overwrites it whenever ProtocolloIva has a value, so
        /// a text assigned through the property survives only while ProtocolloIva is null.
        /// </summary>
        private string protocollo;
		private int? sezionaleiva;
		private bool swgiornalebollato;
		private bool swregistriiva;
		private bool swliquidazioneiva;
		/// <summary>
		/// Null after construction; a caller must assign a collection here and in listaiva before
		/// adding rows.
		/// </summary>
		private ObservableCollection<Primanotaconti> listaconti;
		private ObservableCollection<Primanotaiva> listaiva;
		private decimal totaledare;
		private decimal totaleavere;
		/// <summary>
		/// Rewritten by the Sbilancio getter on every read, so the last assigned value is never
		/// what the property returns.
		/// </summary>
		private decimal sbilancio;
		private decimal totaleimponibile;
		private decimal totaleimposta;
		private decimal importoreversecee;
		private decimal sbilancioiva;
		private Brush coloresbilancioback;
		private Brush coloresbilancioivaback;
		private bool? swregistrazioneCEE;
        private string registroiva;
		private decimal? scontocassa;
		private int? idmovimentimagazzino;
		private int? idfe;
		private Visibility swvisibile;
		private Visibility swvisibilexml;
		private ImageSource immaginedoc;
		#endregion //Fields

		#region Properties
		/// <summary>
		/// Setters do not compare old and new values, so each assignment calls OnPropertyChanged
		/// even when the value is unchanged.
		/// </summary>
		public int Id
		{
			get { return id; }
			set 
			{
				id = value;
				OnPropertyChanged("Id");
			}

		}

		public short IdAzienda
		{
			get { return idazienda; }
			set
			{
				idazienda = value;
				OnPropertyChanged("IdAzienda");
			}

		}

		public int IdAttivita
		{
			get { return idattivita; }
			set
			{
				idattivita = value;
				OnPropertyChanged("IdAttivita");
			}

		}

		public int Esercizio
		{
			get { return esercizio; }
			set
			{
				esercizio = value;
				OnPropertyChanged("Esercizio");
			}

		}

		public DateTime DataRegistrazione
		{
			get { return dataregistrazione; }
			set
			{
				dataregistrazione = value;
				OnPropertyChanged("DataRegistrazione");
			}

		}

		/// <summary>
		/// Digit and length limits on properties are declared as attributes. No code in this class
		/// reads them, so any enforcement happens wherever those attributes are inspected.
		/// </summary>
		[CifreIntere(6)]
		public int NumeroRegistrazione
		{
			get { return numeroregistrazione; }
			set
			{
				numeroregistrazione = value;
				OnPropertyChanged("NumeroRegistrazione");
			}

		}

		public int IdCausaleContabile
		{
			get { return idcausalecontabile; }
			set
			{
				idcausalecontabile = value;
				OnPropertyChanged("IdCausaleContabile");
			}

		}

		[LunghezzaMax(100)]
		public string DescrizioneRegistrazione
		{
			get { return descrizioneregistrazione; }
			set
			{
				descrizioneregistrazione = value;
				OnPropertyChanged("DescrizioneRegistrazione");
			}

		}

		public DateTime? DataDocumento
		{
			get { return datadocumento; }
			set
			{
				datadocumento = value;
				OnPropertyChanged("DataDocumento");
			}

		}

		[LunghezzaMax(20)]
		public string NumeroDocumento
		{
			get { return numerodocumento; }
			set
			{
				numerodocumento = value;
				OnPropertyChanged("NumeroDocumento");
			}

		}

		[CifreIntere(6)]
		public int? ProtocolloIva
		{
			get { return protocolloiva; }
			set
			{
				protocolloiva = value;
				OnPropertyChanged("ProtocolloIva");
			}

		}

		[CifreIntere(2)]
		public int? ProtocolloIvaBis
		{
			get { return protocolloivabis; }
			set
			{
				protocolloivabis = value;
				OnPropertyChanged("ProtocolloIvaBis");
			}

		}

		[CifreIntere(6)]
		public int? ProtocolloCEEIva
		{
			get { return protocolloceeiva; }
			set
			{
				protocolloceeiva = value;
				OnPropertyChanged("ProtocolloCEEIva");
			}

		}

		[CifreIntere(2)]
		public int? ProtocolloCEEIvaBis
		{
			get { return protocolloceeivabis; }
			set
			{
				protocolloceeivabis = value;
				OnPropertyChanged("ProtocolloCEEIvaBis");
			}

		}

		public DateTime? DataCompetenza
		{
			get { return datacompetenza; }
			set
			{
				datacompetenza = value;
				OnPropertyChanged("DataCompetenza");
			}

		}

		[CifreIntere(8)]
		[CifreDecimali(2)]
		public decimal? TotaleRegistrazione
		{
			get { return totaleregistrazione; }
			set
			{
				totaleregistrazione = value;
				OnPropertyChanged("TotaleRegistrazione");
			}

		}

		public int? IdCentrocosto
		{
			get { return idcentrocosto; }
			set
			{
				idcentrocosto = value;
				OnPropertyChanged("IdCentrocosto");
			}

		}

		public int? IdAppaltoCommessa
		{
			get { return idappaltocommessa; }
			set
			{
				idappaltocommessa = value;
				OnPropertyChanged("IdAppaltoCommessa");
			}

		}

		public int? IdCantiere
		{
			get { return idcantiere; }
			set
			{
				idcantiere = value;
				OnPropertyChanged("IdCantiere");
			}

		}

		[LunghezzaMax(10)]
		public string CodicePagamento
		{
			get { return codicepagamento; }
			set
			{
				codicepagamento = value;
				OnPropertyChanged("CodicePagamento");
			}

		}

		[LunghezzaMax(1)]
		public string TipoContropartita
		{
			get { return tipocontropartita; }
			set
			{
				tipocontropartita = value;
				OnPropertyChanged("TipoContropartita");
			}

		}

		[CifreIntere(6)]
		public int? Contropartita
		{
			get { return contropartita; }
			set
			{
				contropartita = value;
				OnPropertyChanged("Contropartita");
			}

		}

		public int? IdPrimaNotaIvaperCassa
		{
			get { return idprimanotaivapercassa; }
			set
			{
				idprimanotaivapercassa = value;
				OnPropertyChanged("IdPrimaNotaIvaperCassa");
			}

		}

		[LunghezzaMax(1)]
		public string TipoBlackList
		{
			get { return tipoblacklist; }
			set
			{
				tipoblacklist = value;
				OnPropertyChanged("TipoBlackList");
			}

		}

		public bool? swSpesometro
		{
			get { return swspesometro; }
			set
			{
				swspesometro = value;
				OnPropertyChanged("swSpesometro");
			}

		}

		public bool? swProtocolloBloccato
		{
			get { return swprotocollobloccato; }
			set
			{
				swprotocollobloccato = value;
				OnPropertyChanged("swProtocolloBloccato");
			}

		}

		[LunghezzaMax(1)]
		public string swAperturaChiusura
		{
			get { return swaperturachiusura; }
			set
			{
				swaperturachiusura = value;
				OnPropertyChanged("swAperturaChiusura");
			}

		}

		[LunghezzaMax(1)]
		public string NoleggioLeasing
		{
			get { return noleggioleasing; }
			set
			{
				noleggioleasing = value;
				OnPropertyChanged("NoleggioLeasing");
			}

		}

		public bool? swAutoFattura
		{
			get { return swautofattura; }
			set
			{
				swautofattura = value;
				OnPropertyChanged("swAutoFattura");
			}

		}

		public bool? swSanMarino
		{
			get { return swsanmarino; }
			set
			{
				swsanmarino = value;
				OnPropertyChanged("swSanMarino");
			}

		}

		public bool? swOperazioniTurismo
		{
			get { return swoperazioniturismo; }
			set
			{
				swoperazioniturismo = value;
				OnPropertyChanged("swOperazioniTurismo");
			}

		}

		public DateTime? DataIncassoPagamento
		{
			get { return dataincassopagamento; }
			set
			{
				dataincassopagamento = value;
				OnPropertyChanged("DataIncassoPagamento");
			}

		}

		[CifreIntere(6)]
		public int? ProtocolloIncassiPagamenti
		{
			get { return protocolloincassipagamenti; }
			set
			{
				protocolloincassipagamenti = value;
				OnPropertyChanged("ProtocolloIncassiPagamenti");
			}

		}

		public bool? swEsclusioneDatiFattura
		{
			get { return swesclusionedatifattura; }
			set
			{
				swesclusionedatifattura = value;
				OnPropertyChanged("swEsclusioneDatiFattura");
			}

		}

		[LunghezzaMax(4)]
		public string TipoDocumento
		{
			get { return tipodocumento; }
			set
			{
				tipodocumento = value;
				OnPropertyChanged("TipoDocumento");
			}

		}

		[LunghezzaMax(27)]
		public string NomefileInvioDatiFatture
		{
			get { return nomefileinviodatifatture; }
			set
			{
				nomefileinviodatifatture = value;
				OnPropertyChanged("NomefileInvioDatiFatture");
			}

		}

		[CifreIntere(6)]
		public int? ProgressivoInvioDatiFatture
		{
			get { return progressivoinviodatifatture; }
			set
			{
				progressivoinviodatifatture = value;
				OnPropertyChanged("ProgressivoInvioDatiFatture");
			}

		}

		public DateTime? DataRicezioneDocumento
		{
			get { return dataricezionedocumento; }
			set
			{
				dataricezionedocumento = value;
				OnPropertyChanged("DataRicezioneDocumento");
			}

		}

		public DateTime? DataRegistroIva
		{
			get { return dataregistroiva; }
			set
			{
				dataregistroiva = value;
				OnPropertyChanged("DataRegistroIva");
			}

		}

		[LunghezzaMax(50)]
		public string NomeFileXmlFE
		{
			get { return nomefilexmlfe; }
			set
			{
				nomefilexmlfe = value;
				OnPropertyChanged("NomeFileXmlFE");
			}

		}

		public DateTime? DataFEEstero
		{
			get { return datafeestero; }
			set
			{
				datafeestero = value;
				OnPropertyChanged("DataFEEstero");
			}

		}

		[LunghezzaMax(20)]
		public string NumeroFEEstero
		{
			get { return numerofeestero; }
			set
			{
				numerofeestero = value;
				OnPropertyChanged("NumeroFEEstero");
			}

		}

		/// <summary>
		/// Returns null, so no object-level error is reported; every message comes from the
		/// per-column indexer below.
		/// </summary>
		public string Error
		{
        	get { return null; }
		}
	
		public string this [string columnName]
		{
			get
			{
                // IsValid is reset and then recomputed from all six checks on every call, whatever
                // column is asked, so after any single-field query it reflects the whole record.
                IsValid = true;
                string ErrMess = "Campo obbligatorio";
                string MessError = null;

                // Zero stands for a missing value in these integer checks. For example, with
                // Esercizio 2024 and IdAzienda 0, a query for "Esercizio" returns null but still
                // leaves IsValid false.
                if (IdAzienda == 0)
                {
                    IsValid = false;
						
                    if (columnName == "IdAzienda")
                        MessError = ErrMess;

                }
                if (IdAttivita == 0)
                {
                    IsValid = false;
						
                    if (columnName == "IdAttivita")
                        MessError = ErrMess;

                }
                if (Esercizio == 0)
                {
                    IsValid = false;
						
                    if (columnName == "Esercizio")
                        MessError = ErrMess;

                }
                // DateTime.MinValue is the default of an unassigned DateTime, so a registration
                // date that was never set counts as missing.
                if (DataRegistrazione == DateTime.MinValue)
                {
                    IsValid = false;
						
                    if (columnName == "DataRegistrazione")
                        MessError = ErrMess;

                }
                if (NumeroRegistrazione == 0)
                {
                    IsValid = false;
						
                    if (columnName == "NumeroRegistrazione")
                        MessError = ErrMess;

                }
                if (IdCausaleContabile == 0)
                {
                    IsValid = false;
						
                    if (columnName == "IdCausaleContabile")
                        MessError = ErrMess;

                }

				// Null means the asked column passed; a column name outside the six checked ones
				// returns null.
				return MessError;
			}
		}
		//CAMPI SOLO LETTI DA QUERY
		public string DescrizioneCausale
		{
			get { return descrizionecausale; }
			set
			{
				descrizionecausale = value;
				OnPropertyChanged("DescrizioneCausale");
			}
		}

		public bool? swReverseCharge
		{

			get { return swreversecharge; }
			set
			{
				swreversecharge = value;
				OnPropertyChanged("swReverseCharge");
			}
		}
		
		public string CompetenzaIVA
		{

			get { return competenzaiva; }
			set
			{
				competenzaiva = value;
				OnPropertyChanged("CompetenzaIVA");
			}

		}

		public bool? swAcquistiVentilazione
		{

			get { return swacquistiventilazione; }
			set
			{
				swacquistiventilazione = value;
				OnPropertyChanged("swAcquistiVentilazione");
			}

		}

		public bool? swIvaDifferita
		{

			get { return swivadifferita; }
			set
			{
				swivadifferita = value;
				OnPropertyChanged("swIvaDifferita");
			}

		}

		public string AggiornamentoIva
		{

			get { return aggiornamentoiva; }
			set
			{
				aggiornamentoiva = value;
				OnPropertyChanged("AggiornamentoIva");
			}

		}

		public string DescrizionePartita
		{

			get { return descrizionepartita; }
			set
			{
				descrizionepartita = value;
				OnPropertyChanged("DescrizionePartita");
			}

		}

		/// <summary>
		/// The getter rebuilds the text when ProtocolloIva has a value. For example, ProtocolloIva
		/// 123 with ProtocolloIvaBis 4 gives "123/4", and ProtocolloIva 0 gives "0" because the
		/// last format digit is mandatory. ProtocolloIvaBis is ignored while ProtocolloIva is null.
		/// </summary>
		public string Protocollo
		{
			get { 
				if (ProtocolloIva.HasValue)
				{ 
					protocollo = ProtocolloIva.Value.ToString("#####0");
					if (ProtocolloIvaBis.HasValue)
						protocollo += "/" + ProtocolloIvaBis.Value.ToString("#0");
				}
                // With ProtocolloIva null, this returns whatever was last stored, either by the
                // setter or by an earlier computed read.
                return protocollo; 
            }
			// The ProtocolloIva and ProtocolloIvaBis setters raise no notice for Protocollo, so
			// bound text refreshes only when this setter is called.
			set { 
				protocollo = value;
				OnPropertyChanged("Protocollo");
            }
		}

		public int? SezionaleIVA
		{

			get { return sezionaleiva; }
			set
			{
				sezionaleiva = value;
				OnPropertyChanged("SezionaleIVA");
			}

		}

		public bool swGiornaleBollato
		{

			get { return swgiornalebollato; }
			set
			{
				swgiornalebollato = value;
				OnPropertyChanged("swGiornaleBollato");
			}

		}

		public bool swRegistriIVA
		{

			get { return swregistriiva; }
			set
			{
				swregistriiva = value;
				OnPropertyChanged("swRegistriIVA");
			}

		}

		public bool swLiquidazioneIva
		{

			get { return swliquidazioneiva; }
			set
			{
				swliquidazioneiva = value;
				OnPropertyChanged("swLiquidazioneIva");
			}

		}

		/// <summary>
		/// Auto-property with no change notice, so bound controls are not told when it changes.
		/// </summary>
		public bool swRegistrazioneModificabile { get; set; }

		/// <summary>
		/// Replacing the collection raises ListaConti. Adding or removing rows relies on
		/// ObservableCollection's own events, not on this setter.
		/// </summary>
		public ObservableCollection<Primanotaconti> ListaConti
		{

			get { return listaconti; }
			set
			{
				listaconti = value;
				OnPropertyChanged("ListaConti");
			}

		}

		public ObservableCollection<Primanotaiva> ListaIva
		{

			get { return listaiva; }
			set
			{
				listaiva = value;
				OnPropertyChanged("ListaIva");
			}

		}

/// <summary>
/// Setting TotaleDare or TotaleAvere raises no notice for Sbilancio, so the balance display
/// refreshes only when the Sbilancio setter is called.
/// </summary>
public decimal TotaleDare
		{

			get { return totaledare; }
			set
			{
				totaledare = value;
				OnPropertyChanged("TotaleDare");
			}

		}

		public decimal TotaleAvere
		{
			get { return totaleavere; }
			set
			{
				totaleavere = value;
				OnPropertyChanged("TotaleAvere");
			}

		}
		
		public decimal Sbilancio
		{
			get 
			{
				// Always derived from the two stored totals. For example, dare 100.00 and avere
				// 80.00 give 20.00, and a negative result means avere exceeds dare.
				sbilancio = (totaledare - totaleavere); 
				return sbilancio;
			}
			// An assigned value is replaced on the next read. The setter's effect is the two
			// notices, which make bindings re-read the balance and the background brush.
			set 
			{	sbilancio = value;
				OnPropertyChanged("Sbilancio"); 
				OnPropertyChanged("ColoreSbilancioBack");
			}
		}


		public decimal TotaleImponibile
		{

			get { return totaleimponibile; }
			set
			{
				totaleimponibile = value;
				OnPropertyChanged("TotaleImponibile");
			}

		}

		public decimal TotaleImposta
		{

			get { return totaleimposta; }
			set
			{
				totaleimposta = value;
				OnPropertyChanged("TotaleImposta");
			}

		}

		public decimal ImportoReverseCee
		{

			get { return importoreversecee; }
			set
			{
				importoreversecee = value;
				OnPropertyChanged("ImportoReverseCee");
			}

		}

		public decimal SbilancioIva
		{
			get { return sbilancioiva; }
			set { 
				sbilancioiva = value;
				OnPropertyChanged("SbilancioIva");
				// Lets a bound background re-read its colour after the VAT imbalance changes.
				OnPropertyChanged("ColoreSbilancioBack");
			}
		}

		/// <summary>
		/// The colour follows SbilancioIva: red for any nonzero value, positive or negative, and
		/// white only at exactly zero.
		/// </summary>
		public Brush ColoreSbilancioBack {
			get { 
				if (SbilancioIva != decimal.Zero)
					return Brushes.Red;
				else
					return Brushes.White;
			}
			set
			{
				coloresbilancioback = value;
				OnPropertyChanged("ColoreSbilancioBack");
			}

		}

		/// <summary>
		/// Uses the same rule as ColoreSbilancioBack and is also derived from SbilancioIva on each
		/// read.
		/// </summary>
		public Brush ColoreSbilancioIvaBack
		{
			get
			{
				if (SbilancioIva != decimal.Zero)
					return Brushes.Red;
				else
					return Brushes.White;
			}
			set
			{
				coloresbilancioivaback = value;
				OnPropertyChanged("ColoreSbilancioIvaBack");
			}

		}

		public bool? swRegistrazioneCEE
		{
			get { return swregistrazioneCEE; }
			set
			{
				swregistrazioneCEE = value;
				OnPropertyChanged("swRegistrazioneCEE");
			}

		}

        public string RegistroIva
        {
            get { return registroiva; }
            set
            {
                registroiva = value;
                OnPropertyChanged("RegistroIva");
            }
        }

        public decimal? ScontoCassa
		{
			get { return scontocassa; }
			set
			{
				scontocassa = value;
				OnPropertyChanged("ScontoCassa");
			}

		}

		public int? IdMovimentimagazzino
		{

			get { return idmovimentimagazzino; }
			set
			{
				idmovimentimagazzino = value;
				OnPropertyChanged("IdMovimentimagazzino");
			}

		}

		public int? IdFe
		{
			get { return idfe; }
			set
			{
				idfe = value;
				OnPropertyChanged("IdFe");
			}

		}

		public Visibility swVisibile
		{
			get { return swvisibile; }
			set 
			{
				swvisibile = value;
				OnPropertyChanged("swVisibile");
			}

		}

		public Visibility swVisibileXml
		{
			get { return swvisibilexml; }
			set
			{
				swvisibilexml = value;
				OnPropertyChanged("swVisibileXml");
			}

		}
		
		public ImageSource ImmagineDoc
		{
			get { return immaginedoc; }
			set 
			{
				immaginedoc = value;
				OnPropertyChanged("ImmagineDoc");
			}

		}

		/// <summary>
		/// Plain auto-property without change notice, like swRegistrazioneModificabile.
		/// </summary>
		public bool swSelezione { get; set; }
		#endregion //Properties
		#region Constructors
		/// <summary>
		/// Leaves every field at its default: numbers zero, dates MinValue, and references and
		/// collections null. The indexer therefore reports all six required fields as missing until
		/// they are set.
		/// </summary>
		public Primanota() { }
		#endregion //Constructors
	} 
}
