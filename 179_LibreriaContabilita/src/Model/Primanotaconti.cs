/*
 * Holds one row of a registration as a bindable model. Setters store their field and raise change
 * notices through the inherited OnPropertyChanged. The string indexer checks four required fields
 * and sets the inherited IsValid flag. Scheda and DescrizioneScheda are derived on each read,
 * preferring the accounting-card values and falling back to the Clifor values. The setters of
 * those source properties also notify the derived ones so bindings refresh. Saldo reports a single
 * amount taken from the dare or avere side, not a difference.
 */
using System;
using System.ComponentModel;
using System.Collections.ObjectModel;
using Libreria;

namespace LibreriaContabilita.Model
{ 
	public class Primanotaconti : ZENRELORModel, IDataErrorInfo
	{
		#region Fields
		private int id;
		private int idprimanota;
		private int rigo;
		private string tipoconto;
		private int idscheda;
		private string descrizionerigo;
		private decimal? importodare;
		private decimal? importoavere;
		private bool? swannullabile;
		private DateTime? datainiziorateo;
		private DateTime? datafinerateo;
		private int? numerogiornalebollato;
		private string segnocausale;
		private string calcolodaterateirisconti;
		private int? idschedaschedacontabile;
		private int? idschedaclifor;
		private bool? swrateoriscontonocontabilita;
		private int contoscheda;
		private string descrizioneschedacontabile;
		private int contoclifor;
		private string descrizioneclifor;
		private string descrizionetipo;
		private int scheda;
		private string descrizionescheda;
		private decimal saldo;
		private string tiporigomovmag;
		private int? idcentrocosto;
		private int? idappaltocommessa;
		private int? idcantiere;
		/// <summary>
		/// Null after construction; a caller must assign it before adding items.
		/// </summary>
		private ObservableCollection<Rateirisconti> listarateirisconti;
        private string codiceivaorrispettivi;
        #endregion //Fields

        #region Properties

        public int Id
		{
			get { return id; }
			set 
			{
				id = value;
				OnPropertyChanged("Id");
			}

		}

		public int IdPrimaNota
		{
			get { return idprimanota; }
			set
			{
				idprimanota = value;
				OnPropertyChanged("IdPrimaNota");
			}

		}

		[CifreIntere(6)]
		public int Rigo
		{
			get { return rigo; }
			set
			{
				rigo = value;
				OnPropertyChanged("Rigo");
			}

		}

		[LunghezzaMax(1)]
		public string TipoConto
		{
			get { return tipoconto; }
			set
			{
				tipoconto = value;
				OnPropertyChanged("TipoConto");
			}

		}

		[CifreIntere(6)]
		public int IdScheda
		{
			get { return idscheda; }
			set
			{
				idscheda = value;
				OnPropertyChanged("IdScheda");
			}

		}

		[LunghezzaMax(100)]
		public string DescrizioneRigo
		{
			get { return descrizionerigo; }
			set
			{
				descrizionerigo = value;
				OnPropertyChanged("DescrizioneRigo");
			}

		}

		[CifreIntere(8)]
		[CifreDecimali(2)]
		public decimal? ImportoDare
		{
			get { return importodare; }
			set
			{
				importodare = value;
				OnPropertyChanged("ImportoDare");
			}

		}

		[CifreIntere(8)]
		[CifreDecimali(2)]
		public decimal? ImportoAvere
		{
			get { return importoavere; }
			set
			{
				importoavere = value;
				OnPropertyChanged("ImportoAvere");
			}

		}

		public bool? swAnnullabile
		{
			get { return swannullabile; }
			set
			{
				swannullabile = value;
				OnPropertyChanged("swAnnullabile");
			}

		}

		public DateTime? DataInizioRateo
		{
			get { return datainiziorateo; }
			set
			{
				datainiziorateo = value;
				OnPropertyChanged("DataInizioRateo");
			}

		}

		public DateTime? DataFineRateo
		{
			get { return datafinerateo; }
			set
			{
				datafinerateo = value;
				OnPropertyChanged("DataFineRateo");
			}

		}

		[CifreIntere(6)]
		public int? NumeroGiornaleBollato
		{
			get { return numerogiornalebollato; }
			set
			{
				numerogiornalebollato = value;
				OnPropertyChanged("NumeroGiornaleBollato");
			}

		}

		[LunghezzaMax(1)]
		public string SegnoCausale
		{
			get { return segnocausale; }
			set
			{
				segnocausale = value;
				OnPropertyChanged("SegnoCausale");
			}

		}

		[LunghezzaMax(1)]
		public string CalcoloDateRateiRisconti
		{
			get { return calcolodaterateirisconti; }
			set
			{
				calcolodaterateirisconti = value;
				OnPropertyChanged("CalcoloDateRateiRisconti");
			}

		}

		public int? IdSchedaSchedaContabile
		{
			get { return idschedaschedacontabile; }
			set
			{
				idschedaschedacontabile = value;
				OnPropertyChanged("IdSchedaSchedaContabile");
			}

		}

		public int? IdSchedaClifor
		{
			get { return idschedaclifor; }
			set
			{
				idschedaclifor = value;
				OnPropertyChanged("IdSchedaClifor");
			}

		}

		public bool? swRateoRiscontoNoContabilita
		{
			get { return swrateoriscontonocontabilita; }
			set
			{
				swrateoriscontonocontabilita = value;
				OnPropertyChanged("swRateoRiscontoNoContabilita");
			}

		}

		public string Error
		{
			get { return null; }
		}
	
		public string this [string columnName]
		{
			get
			{
                // As in the header model, IsValid is recomputed from all four checks on each call
                // while the message goes only to the asked column. TipoConto counts as missing
                // when null or empty, and the integer fields count as missing when zero.
                IsValid = true;
                string ErrMess = "Campo obbligatorio";
                string MessError = null;

                if (IdPrimaNota == 0)
                {
                    IsValid = false;
						
                    if (columnName == "IdPrimaNota")
                        MessError = ErrMess;

                }
                if (Rigo == 0)
                {
                    IsValid = false;
						
                    if (columnName == "Rigo")
                        MessError = ErrMess;

                }
                if (string.IsNullOrEmpty(TipoConto))
                {
                    IsValid = false;
						
                    if (columnName == "TipoConto")
                        MessError = ErrMess;
                }
                if (IdScheda == 0)
                {
                    IsValid = false;
						
                    if (columnName == "IdScheda")
                        MessError = ErrMess;

                }

				// Null means the asked column passed or is not one of the four checked names.
				return MessError;
			}
		}

		//Campi letti da query
		public int ContoScheda
		{
			get { return contoscheda; }
			set
			{
				// Also notifies Scheda, whose getter reads this value first.
				contoscheda = value;
				OnPropertyChanged("ContoScheda");
                OnPropertyChanged("Scheda");
            }

		}

		public string DescrizioneSchedaContabile
		{
			get { return descrizioneschedacontabile; }
			set
			{
				descrizioneschedacontabile = value;
				OnPropertyChanged("DescrizioneSchedaContabile");
                OnPropertyChanged("DescrizioneScheda");
            }

		}

		public int ContoClifor
		{
			get { return contoclifor; }
			set
			{
				// Notifies Scheda too, since Scheda falls back to this value when ContoScheda is
				// 0.
				contoclifor = value;
				OnPropertyChanged("ContoClifor");
                OnPropertyChanged("Scheda");
            }

		}

		public string DescrizioneClifor
		{
			get { return descrizioneclifor; }
			set
			{
				// Notifies DescrizioneScheda, which uses this text when the accounting-card
				// description is null or empty.
				descrizioneclifor = value;
				OnPropertyChanged("DescrizioneClifor");
                OnPropertyChanged("DescrizioneScheda");
            }

		}

		public string DescrizioneTipo
		{
			get { return descrizionetipo; }
			set
			{
				descrizionetipo = value;
				OnPropertyChanged("DescrizioneTipo");
			}

		}

		public int Scheda
		{
			get {
				// Zero means no accounting card. For example, ContoScheda 0 with ContoClifor 4501
				// gives 4501, while ContoScheda 210 wins whatever ContoClifor holds. The field and
				// any assigned value are overwritten on each read.
				if (ContoScheda == 0)
					scheda = ContoClifor;
				else 
					scheda = ContoScheda;
				return scheda;
			}
			set
			{
				scheda = value;
				OnPropertyChanged("Scheda");
			}

		}
		
		public string DescrizioneScheda
		{
			get
            {
                // An empty accounting-card description falls back to DescrizioneClifor, which may
                // itself be null.
                if (string.IsNullOrEmpty(DescrizioneSchedaContabile))
                    descrizionescheda = DescrizioneClifor;
                else
                    descrizionescheda = DescrizioneSchedaContabile;
                return descrizionescheda;
            }
			set
			{
				descrizionescheda = value;
				OnPropertyChanged("DescrizioneScheda");
			}

		}
		
		public decimal Saldo
		{
			get
			{
				// Saldo starts at zero, takes ImportoDare when the helper does not flag it, then
				// lets ImportoAvere replace it under the same check. If the helper flags neither
				// amount, dare 50 and avere 30 give 30, not 20. Any assigned value is overwritten
				// on the next read.
				saldo = new decimal();
				if (!FunzioniNumeriche.IsNullOrZero(ImportoDare))
					saldo = ImportoDare.Value;
				if (!FunzioniNumeriche.IsNullOrZero(ImportoAvere))
					saldo = ImportoAvere.Value;
				return saldo;
			}
			set
			{
				saldo = value;
				OnPropertyChanged("Saldo");
			}

		}

		public string TipoRigoMovmag
		{
			get { return tiporigomovmag; }
			set
			{
				tiporigomovmag = value;
				OnPropertyChanged("TipoRigoMovmag");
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


		public ObservableCollection<Rateirisconti> ListaRateiRisconti
		{

			get { return listarateirisconti; }
			set
			{
				listarateirisconti = value;
				OnPropertyChanged("ListaRateiRisconti");
			}

		}

		public string CodiceIvaorrispettivi
		{

			get { return codiceivaorrispettivi; }
			set
			{
				codiceivaorrispettivi = value;
				OnPropertyChanged("CodiceIvaorrispettivi");
			}

		}

		#endregion //Properties
		#region Constructors
		/// <summary>
		/// Leaves all fields at their defaults, so IdPrimaNota, Rigo, TipoConto and IdScheda all
		/// fail validation until set.
		/// </summary>
		public Primanotaconti() { }
		#endregion //Constructors
	} 
}
