/*
 * Holds one position record for an IdAzienda, with Numero, ControCodice, InailSede, opening and
 * closing dates, tariff entries and flags. It also carries per-year rows in DatiAnnuali and an
 * Inail10sm object in Calcolo. Setters store the value, then call OnPropertyChanged. Pat is
 * read-only and derived from Numero on every read, so the Numero setter also notifies Pat. No
 * constructor runs any setup, so DatiAnnuali stays null until a caller assigns a collection.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace AutoliquidazioneInail.Model
{
    public class Aziendeinailposizioni : ZENRELORModel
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

		private Int16 idazienda;
		public Int16 IdAzienda
		{
			get { return idazienda; }
			set
			{
				idazienda = value;
				OnPropertyChanged("IdAzienda");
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

		/// <summary>
		/// Raising Pat after Numero keeps views bound to Pat in step, since Pat has no setter of
		/// its own to notify.
		/// </summary>
		private int? numero;
		public int? Numero
		{
			get { return numero; }
			set
			{
				numero = value;
				OnPropertyChanged("Numero");
				OnPropertyChanged("Pat");
			}
		}

		private byte? controcodice;
		public byte? ControCodice
		{
			get { return controcodice; }
			set 
			{
				controcodice = value;
				OnPropertyChanged("ControCodice");
			}
		}

		private int? inailsede;
		public int? InailSede
		{
			get { return inailsede; }
			set 
			{
				inailsede = value;
				OnPropertyChanged("InailSede");
			}
		}

		private DateTime? dataapertura;
		public DateTime? DataApertura
		{
			get { return dataapertura; }
			set 
			{
				dataapertura = value;
				OnPropertyChanged("DataApertura");
			}
		}

		private DateTime? datachiusura;
		public DateTime? DataChiusura
		{
			get { return datachiusura; }
			set 
			{
				datachiusura = value;
				OnPropertyChanged("DataChiusura");
			}
		}

		private byte? tipo;
		public byte? Tipo
		{
			get { return tipo; }
			set 
			{
				tipo = value;
				OnPropertyChanged("Tipo");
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

		private Int16? vocetariffa2000;
		public Int16? VoceTariffa2000
		{
			get { return vocetariffa2000; }
			set 
			{
				vocetariffa2000 = value;
				OnPropertyChanged("VoceTariffa2000");
			}
		}

		private byte? swsilicosiasbestosi;
		public byte? SwSilicosiAsbestosi
		{
			get { return swsilicosiasbestosi; }
			set 
			{
				swsilicosiasbestosi = value;
				OnPropertyChanged("SwSilicosiAsbestosi");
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

		private int? numerosocisoggettiminimale;
		public int? NumeroSociSoggettiMinimale
		{
			get { return numerosocisoggettiminimale; }
			set 
			{
				numerosocisoggettiminimale = value;
				OnPropertyChanged("NumeroSociSoggettiMinimale");
			}
		}
		
		
		/// <summary>
		/// Returns an empty string when Numero is null or 0; otherwise it formats Numero with at
		/// least eight digits, left-padded with zeros. Example: 12345 gives "00012345", 123456789
		/// stays "123456789" with no truncation, and -5 gives "-00000005".
		/// </summary>
		public string Pat
        {
			get
			{
				string pat = string.Empty;
				// A null Numero compares as not equal to 0, so the null test is what keeps
				// Numero.Value from throwing.
				if (Numero != 0 && Numero != null)
					pat = Numero.Value.ToString("00000000");
				return pat;
			}
        }

		/// <summary>
		/// Has no initial value here, unlike the collection on the artigiani model, so readers must
		/// allow for null.
		/// </summary>
		private ObservableCollection<Aziendeinailposizionianno> datiannuali;
		public ObservableCollection<Aziendeinailposizionianno> DatiAnnuali
		{
			get { return datiannuali; }
			set 
			{
				datiannuali = value;
				OnPropertyChanged("DatiAnnuali");
			}
		}

		private Inail10sm calcolo;
		public Inail10sm Calcolo 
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
