/*
 * Holds one record keyed by Id and linked through IdInailPosizioni. It carries DataInizio and
 * DataFine, RetribuzioneConvenzionale, Premio, Pat and VoceTariffa, two nullable sw flags and
 * RiduzioneL1472013. It also holds per-year rows in DatiAnnuali and an Inail10smartigiani object
 * in Calcolo. Every setter stores the value first and then calls OnPropertyChanged with the
 * property name as a literal string, so bound views read the new value when notified. The
 * constructor gives DatiAnnuali an empty collection, so yearly rows can be added to a new instance
 * without a null check.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace AutoliquidazioneInail.Model
{
    /// <summary>
    /// Notification strings must match property names exactly, including the lower-case sw prefix
    /// on the flag properties; a misspelt literal leaves bindings stale without any compile error.
    /// </summary>
    public class Aziendeinailartigiani : ZENRELORModel
	{
        #region "Proprietà"

        private int id;
		public int Id
		{
			get { return id; }
			set 
			{
				id = value;
				OnPropertyChanged("Id");
			}
		}

		private int idinailposizioni;
		public int IdInailPosizioni
		{
			get { return idinailposizioni; }
			set 
			{
				idinailposizioni = value;
				OnPropertyChanged("IdInailPosizioni");
			}
		}

		private string codicefiscale;
		public string CodiceFiscale
		{
			get { return codicefiscale; }
			set 
			{
				codicefiscale = value;
				OnPropertyChanged("CodiceFiscale");
			}
		}

		private DateTime? datainizio;
		public DateTime? DataInizio
		{
			get { return datainizio; }
			set 
			{
				datainizio = value;
				OnPropertyChanged("DataInizio");
			}
		}

		private DateTime? datafine;
		public DateTime? DataFine
		{
			get { return datafine; }
			set 
			{
				datafine = value;
				OnPropertyChanged("DataFine");
			}
		}

		private int retribuzioneconvenzionale;
		public int RetribuzioneConvenzionale
		{
			get { return retribuzioneconvenzionale; }
			set 
			{
				retribuzioneconvenzionale = value;
				OnPropertyChanged("RetribuzioneConvenzionale");
			}
		}

		private decimal premio;
		public decimal Premio
		{
			get { return premio; }
			set 
			{
				premio = value;
				OnPropertyChanged("Premio");
			}
		}

		private string pat;
		public string Pat
		{
			get { return pat; }
			set 
			{
				pat = value;
				OnPropertyChanged("Pat");
			}
		}

		private Int16? vocetariffa;
		public Int16? VoceTariffa
		{
			get { return vocetariffa; }
			set 
			{
				vocetariffa = value;
				OnPropertyChanged("VoceTariffa");
			}
		}

		/// <summary>
		/// Nullable so the value can be absent; it carries CifreIntere(3) and CifreDecimali(2), the
		/// same pair used on RiduzioneL1472013 in the per-year rows.
		/// </summary>
		private decimal? riduzionel1472013;
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? RiduzioneL1472013
		{
			get { return riduzionel1472013; }
			set 
			{
				riduzionel1472013 = value;
				OnPropertyChanged("RiduzioneL1472013");
			}
		}

		private bool? swriduzioneautotrasporto;
		public bool? swRiduzioneAutotrasporto
		{
			get { return swriduzioneautotrasporto; }
			set 
			{
				swriduzioneautotrasporto = value;
				OnPropertyChanged("swRiduzioneAutotrasporto");
			}
		}
          
		/// <summary>
		/// Assigns through the DatiAnnuali setter, so OnPropertyChanged for DatiAnnuali is called
		/// during construction, before any caller can subscribe.
		/// </summary>
		public Aziendeinailartigiani()
        {
			DatiAnnuali = new ObservableCollection<Aziendeinailartigianianno>();
        }

		/// <summary>
		/// Setting Calcolo replaces the reference and notifies only Calcolo, not Premio or the
		/// other stored figures.
		/// </summary>
		private Inail10smartigiani calcolo;
		public Inail10smartigiani Calcolo
		{
			get { return calcolo; }
			set
			{
				calcolo = value;
				OnPropertyChanged("Calcolo");
			}
		}

		private bool? swriduzioneartigiani;
		public bool? swRiduzioneArtigiani
		{
			get { return swriduzioneartigiani; }
			set
			{
				swriduzioneartigiani = value;
				OnPropertyChanged("swRiduzioneArtigiani");
			}
		}

		/// <summary>
		/// Replacing the whole collection notifies DatiAnnuali, while rows added or removed are
		/// reported by the ObservableCollection's own CollectionChanged event; the setter also
		/// accepts null.
		/// </summary>
		private ObservableCollection<Aziendeinailartigianianno> datiannuali;
		public ObservableCollection<Aziendeinailartigianianno> DatiAnnuali
        {
			get { return datiannuali; }
			set
			{
				datiannuali = value;
				OnPropertyChanged("DatiAnnuali");
			}
		}
		#endregion
	}
}
