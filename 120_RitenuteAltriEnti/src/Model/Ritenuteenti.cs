/*
 * Holds one withholding body: its code, description, one-character type codes, nullable switch
 * flags, tax codes and the Contributi collection of its Ritenutecontributi rows. Each setter
 * stores the value and raises OnPropertyChanged with the property name. The IDataErrorInfo indexer
 * requires Codice, Descrizione, TipoRitenuta and a nonzero NumeroImponibile1. It sets IsValid from
 * all four checks whatever column is asked, and the view model reads IsValid to decide whether
 * saving is enabled.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace RitenuteAltriEnti.Model
{
	public class Ritenuteenti : ZENRELORModel, IDataErrorInfo
	{
		private int id;
		private string codice;
		private string descrizione;
		private string tiporitenuta;
		private string tipominimale;
		private string tipomassimale;
		private bool? swsoggettasolidarieta;
		private string codicedma;
		/// <summary>
		/// This count is not nullable, so 0 stands for unset and the indexer rejects it. The second
		/// count is nullable and is never checked.
		/// </summary>
		private byte numeroimponibile1;
		private byte? numeroimponibile2;
		private string codicef24;
		private bool? swenteassistenziale;
		private bool? swesclusionemensilitaaggiuntive;
		private bool? swarrotondamento;
		private bool? swesclusioneimponibilefiscale;
		private string codicefiscale;
		private int? codicetabellal;
		private int? mesianzianitatempideterminati;
		/// <summary>
		/// The setter raises Contributi only when the whole collection is replaced. After a save
		/// the view model reloads the bodies from the provider and does not edit this collection.
		/// </summary>
		private ObservableCollection<Ritenutecontributi> contributi;
		private int? meseeffettuazione;


		#region Proprieta
		public int Id
		{
			get { return id; }
			set
			{
				id = value;
				OnPropertyChanged("Id");
			}
		}

		/// <summary>
		/// The length limits are carried as LunghezzaMax attributes; the indexer checks only for
		/// emptiness, not for length.
		/// </summary>
		[LunghezzaMax(10)]
		public string Codice
		{
			get { return codice; }
			set
			{
				codice = value;
				OnPropertyChanged("Codice");
			}
		}

		[LunghezzaMax(40)]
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
		/// This is a single-character code; the view model builds lists of one-letter codes for
		/// TipoRitenuta, TipoMinimale and TipoMassimale.
		/// </summary>
		[LunghezzaMax(1)]
		public string TipoRitenuta
		{
			get { return tiporitenuta; }
			set
			{
				tiporitenuta = value;
				OnPropertyChanged("TipoRitenuta");
			}
		}

		[LunghezzaMax(1)]
		public string TipoMinimale
		{
			get { return tipominimale; }
			set
			{
				tipominimale = value;
				OnPropertyChanged("TipoMinimale");
			}
		}

		[LunghezzaMax(1)]
		public string TipoMassimale
		{
			get { return tipomassimale; }
			set
			{
				tipomassimale = value;
				OnPropertyChanged("TipoMassimale");
			}
		}

		/// <summary>
		/// The sw flags are nullable bools, so null, false and true are three separate states, and
		/// nothing in this class gives them a default.
		/// </summary>
		public bool? swSoggettaSolidarieta
		{
			get { return swsoggettasolidarieta; }
			set
			{
				swsoggettasolidarieta = value;
				OnPropertyChanged("swSoggettaSolidarieta");
			}
		}

		[LunghezzaMax(1)]
		public string CodiceDma
		{
			get { return codicedma; }
			set
			{
				codicedma = value;
				OnPropertyChanged("CodiceDma");
			}
		}

		public byte NumeroImponibile1
		{
			get { return numeroimponibile1; }
			set
			{
				numeroimponibile1 = value;
				OnPropertyChanged("NumeroImponibile1");
			}
		}

		public byte? NumeroImponibile2
		{
			get { return numeroimponibile2; }
			set
			{
				numeroimponibile2 = value;
				OnPropertyChanged("NumeroImponibile2");
			}
		}

		[LunghezzaMax(4)]
		public string CodiceF24
		{
			get { return codicef24; }
			set
			{
				codicef24 = value;
				OnPropertyChanged("CodiceF24");
			}
		}

		public bool? swEnteAssistenziale
		{
			get { return swenteassistenziale; }
			set
			{
				swenteassistenziale = value;
				OnPropertyChanged("swEnteAssistenziale");
			}
		}
		public bool? swEsclusioneMensilitaAggiuntive
		{
			get { return swesclusionemensilitaaggiuntive; }
			set
			{
				swesclusionemensilitaaggiuntive = value;
				OnPropertyChanged("swEsclusioneMensilitaAggiuntive");
			}
		}
		public bool? swArrotondamento
		{
			get { return swarrotondamento; }
			set
			{
				swarrotondamento = value;
				OnPropertyChanged("swArrotondamento");
			}
		}
		public bool? swEsclusioneImponibileFiscale
		{
			get { return swesclusioneimponibilefiscale; }
			set
			{
				swesclusioneimponibilefiscale = value;
				OnPropertyChanged("swEsclusioneImponibileFiscale");
			}
		}

		public string CodiceFiscale
		{
			get { return codicefiscale; }
			set
			{
				codicefiscale = value;
				OnPropertyChanged("CodiceFiscale");
			}
		}

		public int? CodiceTabellaL
		{
			get { return codicetabellal; }
			set
			{
				codicetabellal = value;
				OnPropertyChanged("CodiceTabellaL");
			}
		}

		public int? MesiAnzianitaTempiDeterminati
		{
			get { return mesianzianitatempideterminati; }
			set
			{
				mesianzianitatempideterminati = value;
				OnPropertyChanged("MesiAnzianitaTempiDeterminati");
			}
		}

		public ObservableCollection<Ritenutecontributi> Contributi
		{
			get { return contributi; }
			set
			{
				contributi = value;
				OnPropertyChanged("Contributi");
			}
		}

		public int? MeseEffettuazione
		{
			get { return meseeffettuazione; }
			set
			{
				meseeffettuazione = value;
				OnPropertyChanged("MeseEffettuazione");
			}
		}

		#endregion
		#region IDataErrorInfo
		/// <summary>
		/// Always null; errors come only from the per-column indexer.
		/// </summary>
		public string Error
		{
			get { return null; }
		}

		/// <summary>
		/// IsValid is reset to true and then every check runs, so one query refreshes validity for
		/// the whole record. Example: with Codice empty and NumeroImponibile1 at 3, asking for
		/// Descrizione returns null but leaves IsValid false.
		/// </summary>
		public string this[string columnName]
		{
			get
			{
				//Gestisco get
				IsValid = true;
				string error = "Campo obbligatorio";
				string ris = null;

				// IsNullOrEmpty treats a string of spaces as filled in.
				if (String.IsNullOrEmpty(Codice))
				{
					IsValid = false;
					if (columnName == "Codice") ris = error;
				}

				if (String.IsNullOrEmpty(Descrizione))
				{
					IsValid = false;
					if (columnName == "Descrizione") ris = error;
				}

				if (String.IsNullOrEmpty(TipoRitenuta))
				{
					IsValid = false;
					if (columnName == "TipoRitenuta") ris = error;
				}

				if (NumeroImponibile1 == 0)
				{
					IsValid = false;
					if (columnName == "NumeroImponibile1") ris = error;
				}

				return ris;
			}
		}
		#endregion

	}
}
