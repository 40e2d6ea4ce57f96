/*
 * Holds one contribution row of a body: the body's IdEnte, a start date in Decorrenza, and
 * nullable minimum, two maximum, two employer and two employee amounts. Each setter stores the
 * value and raises OnPropertyChanged with the property name. The IDataErrorInfo indexer returns
 * the mandatory-field message for the column asked about and sets IsValid for the whole record.
 */
using Libreria;
using System.ComponentModel;
using System;

namespace RitenuteAltriEnti.Model
{
	public class Ritenutecontributi : ZENRELORModel, IDataErrorInfo
	{
		#region Campi
		private int id;
		private int idente;
		private DateTime decorrenza;
		private decimal? minimale;
		private decimal? massimale1;
		private decimal? massimale2;
		private decimal? ctrazienda1;
		private decimal? ctrazienda2;
		private decimal? ctrdipendente1;
		private decimal? ctrdipendente2;
		#endregion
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

		public int IdEnte
		{
			get { return idente; }
			set
			{
				idente = value;
				OnPropertyChanged("IdEnte");
			}
		}

		public DateTime Decorrenza
		{
			get { return decorrenza; }
			set
			{
				decorrenza = value;
				OnPropertyChanged("Decorrenza");
			}
		}

		/// <summary>
		/// The amounts are nullable, so an unset amount stays null rather than zero, and the
		/// indexer checks none of them.
		/// </summary>
		[CifreIntere(4)]
		[CifreDecimali(2)]
		public decimal? Minimale
		{
			get { return minimale; }
			set
			{
				minimale = value;
				OnPropertyChanged("Minimale");
			}
		}

		[CifreIntere(6)]
		[CifreDecimali(2)]
		public decimal? Massimale1
		{
			get { return massimale1; }
			set
			{
				massimale1 = value;
				OnPropertyChanged("Massimale1");
			}
		}

		[CifreIntere(6)]
		[CifreDecimali(2)]
		public decimal? Massimale2
		{
			get { return massimale2; }
			set
			{
				massimale2 = value;
				OnPropertyChanged("Massimale2");
			}
		}

		[CifreIntere(4)]
		[CifreDecimali(2)]
		public decimal? CtrAzienda1
		{
			get { return ctrazienda1; }
			set
			{
				ctrazienda1 = value;
				OnPropertyChanged("CtrAzienda1");
			}
		}

		[CifreIntere(4)]
		[CifreDecimali(2)]
		public decimal? CtrAzienda2
		{
			get { return ctrazienda2; }
			set
			{
				ctrazienda2 = value;
				OnPropertyChanged("CtrAzienda2");
			}
		}

		[CifreIntere(4)]
		[CifreDecimali(2)]
		public decimal? CtrDipendente1
		{
			get { return ctrdipendente1; }
			set
			{
				ctrdipendente1 = value;
				OnPropertyChanged("CtrDipendente1");
			}
		}

		[CifreIntere(4)]
		[CifreDecimali(2)]
		public decimal? CtrDipendente2
		{
			get { return ctrdipendente2; }
			set
			{
				ctrdipendente2 = value;
				OnPropertyChanged("CtrDipendente2");
			}
		}
		#endregion
		#region IDataErrorInfo
		/// <summary>
		/// Always null, because errors are reported per column only, through the indexer.
		/// </summary>
		public string Error
		{
			get { return null; }
		}

		/// <summary>
		/// Every check runs whatever columnName is asked, so IsValid describes the whole record
		/// while the return value covers one column. Example: with IdEnte 0 and Decorrenza set,
		/// asking for Decorrenza returns null but leaves IsValid false.
		/// </summary>
		public string this[string columnName]
		{
			get
			{
				//Gestisco get
				IsValid = true;
				string error = "Campo obbligatorio";
				string ris = null;

				if (IdEnte == 0)
				{
					IsValid = false;
					if (columnName == "IdEnte") ris = error;
				}

				// The date is not nullable, so its default value is treated as not yet entered.
				if (Decorrenza == default(DateTime))
				{
					IsValid = false;
					if (columnName == "Decorrenza") ris = error;
				}

				return ris;
			}
		}
		#endregion

	}
}
