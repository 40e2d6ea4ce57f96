/*
 * Holds one row of the livelliretribuzionianpal table as a bindable model; the provider copies it
 * to and from database entities, and the import fills it from one tab-separated line.
 */
using Libreria;

namespace LivelliRetribuzioniANPAL.Model
{
    public class LivelliRetribuzioniAnpal: ZENRELORModel
    {
		/// <summary>
		/// Compared with Tabelle.Codice of the selected contract when the view model filters rows.
		/// </summary>
		private string codiceccnl;

		public string CodiceCCNL
		{
			get 
			{ 
				return codiceccnl; 
			}
			set 
			{ 
				codiceccnl = value; 
				OnPropertyChanged("CodiceCCNL"); 
			}
		}

		private string codicelivello;

		public string CodiceLivello
		{
			get 
			{ 
				return codicelivello;  
			}
			set 
			{ 
				codicelivello = value; 
				OnPropertyChanged("CodiceLivello");
			}
		}

		private string descrizionelivello;

		public string DescrizioneLivello
		{
			get 
			{ 
				return descrizionelivello; 
			}
			set 
			{ 
				descrizionelivello = value; 
				OnPropertyChanged("DescrizioneLivello"); 
			}
		}

		/// <summary>
		/// Filled by Int32.Parse from the fifth column of an import line.
		/// </summary>
		private int mensilita;

		public int Mensilita
		{
			get 
			{ 
				return mensilita; 
			}
			set 
			{ 
				mensilita = value; 
				OnPropertyChanged("Mensilita");
			}
		}

		/// <summary>
		/// Filled from the sixth column after a dot-to-comma swap; LordoMensile comes from the
		/// seventh.
		/// </summary>
		private decimal divisoreorario;

		public decimal DivisoreOrario
		{
			get 
			{ 
				return divisoreorario; 
			}
			set 
			{ 
				divisoreorario = value; 
				OnPropertyChanged("DivisoreOrario"); 
			}
		}

		private decimal lordomensile;

		public decimal LordoMensile
		{
			get 
			{ 
				return lordomensile; 
			}
			set 
			{ 
				lordomensile = value; 
			}
		}

	}
}
