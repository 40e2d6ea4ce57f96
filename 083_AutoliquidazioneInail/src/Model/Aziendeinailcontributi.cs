/*
 * Holds one contribution record attached through IdInailPosizioni, with Sigla, Descrizione,
 * CodiceF24, FormaEsazione, several nullable amounts and an Inail10smcontributiassociativi object
 * in Calcolo. Each setter stores the value and then calls OnPropertyChanged with the property name
 * as a literal, so bound views refresh one property at a time. No validation or derived values are
 * computed here.
 */
using Libreria;

namespace AutoliquidazioneInail.Model
{
	public class Aziendeinailcontributi : ZENRELORModel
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

		private string sigla;
		public string Sigla
		{
			get { return sigla; }
			set 
			{
				sigla = value;
				OnPropertyChanged("Sigla");
			}
		}

		private string descrizione;
		public string Descrizione
		{
			get { return descrizione; }
			set 
			{
				descrizione = value;
				OnPropertyChanged("Descrizione");
			}
		}

		private int? codicef24;
		public int? CodiceF24
		{
			get { return codicef24; }
			set 
			{
				codicef24 = value;
				OnPropertyChanged("CodiceF24");
			}
		}

		private int? formaesazione;
		public int? FormaEsazione
		{
			get { return formaesazione; }
			set 
			{
				formaesazione = value;
				OnPropertyChanged("FormaEsazione");
			}
		}

		/// <summary>
		/// Aliquota, ImportoMinimo, ImportoMassimo, QuotaFissa and ImportoAnticipato are all
		/// nullable, so readers must handle a missing value rather than assume zero; no setter
		/// compares them with one another.
		/// </summary>
		private decimal? aliquota;
		public decimal? Aliquota
		{
			get { return aliquota; }
			set 
			{
				aliquota = value;
				OnPropertyChanged("Aliquota");
			}
		}

		private decimal? importominimo;
		public decimal? ImportoMinimo
		{
			get { return importominimo; }
			set 
			{
				importominimo = value;
				OnPropertyChanged("ImportoMinimo");
			}
		}

		private decimal? importomassimo;
		public decimal? ImportoMassimo
		{
			get { return importomassimo; }
			set 
			{
				importomassimo = value;
				OnPropertyChanged("ImportoMassimo");
			}
		}

		private decimal? quotafissa;
		public decimal? QuotaFissa
		{
			get { return quotafissa; }
			set 
			{
				quotafissa = value;
				OnPropertyChanged("QuotaFissa");
			}
		}

		private decimal? importoanticipato;
		public decimal? ImportoAnticipato
		{
			get { return importoanticipato; }
			set 
			{
				importoanticipato = value;
				OnPropertyChanged("ImportoAnticipato");
			}
		}

		/// <summary>
		/// Pat is a plain stored string here with no formatting applied, unlike the Pat computed
		/// from Numero on the position model.
		/// </summary>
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

		private Inail10smcontributiassociativi calcolo;
		public Inail10smcontributiassociativi Calcolo
		{
			get { return calcolo; }
			set 
			{
				calcolo = value;
				OnPropertyChanged("Calcolo");
			}
		}
		
		#endregion
	}
}
