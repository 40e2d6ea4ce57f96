/*
 * Holds one yearly row linked to a parent through IdInailArtigiani, with Anno,
 * RetribuzioneConvenzionale, Premio and RiduzioneL1472013. It reports missing required values
 * through IDataErrorInfo, whose indexer is queried per column and recomputes IsValid for the whole
 * row on each query.
 */
using Libreria;
using System.ComponentModel;

namespace AutoliquidazioneInail.Model
{
	public class Aziendeinailartigianianno : ZENRELORModel, IDataErrorInfo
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

		private int idinailartigiani;
		public int IdInailArtigiani
		{
			get { return idinailartigiani; }
			set 
			{
				idinailartigiani = value;
				OnPropertyChanged("IdInailArtigiani");
			}
		}

		private int anno;
		public int Anno
		{
			get { return anno; }
			set 
			{
				anno = value;
				OnPropertyChanged("Anno");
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
		[CifreIntere(5)]
		[CifreDecimali(2)]
		public decimal Premio
		{
			get { return premio; }
			set 
			{
				premio = value;
				OnPropertyChanged("Premio");
			}
		}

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

		#endregion

		#region "IDataErrorInfo"
		/// <summary>
		/// Always null, so only the per-column messages from the indexer are reported.
		/// </summary>
		public string Error
		{
			get { return null; }
		}

		/// <summary>
		/// Sets IsValid to true, then tests all three required fields whatever column is asked.
		/// IsValid therefore ends false if any of them is zero, but the returned text covers only
		/// the named column. Example: Anno 2020, RetribuzioneConvenzionale 0, Premio 10.00, queried
		/// for "Anno", returns null yet leaves IsValid false.
		/// </summary>
		public string this[string columnName]
		{
			get
			{
				this.IsValid = true;
				string messaggio = "Campo obbligatorio";
				string risultato = null;

				if (Anno == 0)
				{
					this.IsValid = false;
					if (columnName == "Anno") risultato = messaggio;
				}
				if (RetribuzioneConvenzionale == 0)
				{
					this.IsValid = false;
					if (columnName == "RetribuzioneConvenzionale") risultato = messaggio;
				}
				if (Premio == 0.00m)
				{
					this.IsValid = false;
					if (columnName == "Premio") risultato = messaggio;
				}
				return risultato;
			}
		}

		#endregion
	}
}
