/*
 * A bindable model of one entry for a Clifor, with type, date, document number, description,
 * amount, an optional Cassa link and an untyped payment type. It implements IDataErrorInfo: each
 * time a binding asks about a column, the indexer checks the required fields, updates the IsValid
 * flag and returns an error text only for the column asked about. The LunghezzaMax, CifreIntere
 * and CifreDecimali attributes state length and digit limits that the indexer itself does not
 * check.
 */
using Libreria;
using System;

namespace MatrimoniEventi.Model
{
	public class Partite : ZENRELORModel, System.ComponentModel.IDataErrorInfo
	{
		private int id;
		private int idaziendaattivita;
		private int idclifor;
		private string tipo;
		private DateTime datadocumento;
		private string numerodocumento;
		private string descrizione;
		private decimal importo;
		private int? idcassa;
		private Clifor clifor;
		private object tipopagamento;

		public int Id
		{
			get { return this.id; }
			set
			{
				this.id = value;
				this.OnPropertyChanged("Id");
			}
		}

		public int IdAziendaAttivita
		{
			get { return this.idaziendaattivita; }
			set
			{
				this.idaziendaattivita = value;
				this.OnPropertyChanged("IdAziendaAttivita");
			}
		}

		public int IdClifor
		{
			get { return this.idclifor; }
			set
			{
				this.idclifor = value;
				this.OnPropertyChanged("IdClifor");
			}
		}

		[LunghezzaMax(1)]
		public string Tipo
		{
			get { return this.tipo; }
			set
			{
				this.tipo = value;
				this.OnPropertyChanged("Tipo");
			}
		}

		public DateTime DataDocumento
		{
			get { return this.datadocumento; }
			set
			{
				this.datadocumento = value;
				this.OnPropertyChanged("DataDocumento");
			}
		}

		[LunghezzaMax(20)]
		public string NumeroDocumento
		{
			get { return this.numerodocumento; }
			set
			{
				this.numerodocumento = value;
				this.OnPropertyChanged("NumeroDocumento");
			}
		}

		[LunghezzaMax(50)]
		public string Descrizione
		{
			get { return this.descrizione; }
			set
			{
				this.descrizione = value;
				this.OnPropertyChanged("Descrizione");
			}
		}

		[CifreIntere(6)]
		[CifreDecimali(2)]
		public decimal Importo
		{
			get { return this.importo; }
			set
			{
				this.importo = value;
				this.OnPropertyChanged("Importo");
			}
		}

		public int? IdCassa
		{
			get { return this.idcassa; }
			set
			{
				this.idcassa = value;
				this.OnPropertyChanged("IdCassa");
			}
		}

		/// <summary>
		/// No object-level error is ever reported; all validation goes through the indexer.
		/// </summary>
		public string Error
		{
			get
			{
				return null;
			}
		}

		public string this[string columnName]
		{
			get
			{
				// IsValid is recomputed from all fields on every call, whatever column is asked,
				// so after any query it reflects the whole object.
				this.IsValid = true;

				string requiredfield = "Campo obbligatorio";
				string result = null;

				if (this.IdAziendaAttivita == 0)
				{
					this.IsValid = false;
					if (columnName == "IdAzienda")
						result = requiredfield;
				}

				if (this.IdClifor == 0)
				{
					this.IsValid = false;
					if (columnName == "IdClifor")
						result = requiredfield;
				}

				if (string.IsNullOrEmpty(this.Tipo))
				{
					this.IsValid = false;
					if (columnName == "Tipo")
						result = requiredfield;
				}

				// DateTime.MinValue is the default of an unset date, so a DataDocumento that was
				// never assigned counts as missing.
				if (this.DataDocumento == DateTime.MinValue)
				{
					this.IsValid = false;
					if (columnName == "DataDocumento")
						result = requiredfield;
				}

				// Zero counts as missing, so an entry of exactly 0.00 is always invalid, while
				// negative amounts pass.
				if (this.Importo == 0)
				{
					this.IsValid = false;
					if (columnName == "Importo")
						result = requiredfield;
				}

				return result;
			}
		}

		public Clifor Clifor
		{
			get { return this.clifor; }
			set
			{
				this.clifor = value;
				this.OnPropertyChanged("Clifor");
			}
		}

		public object TipoPagamento
		{
			get { return this.tipopagamento; }
			set
			{
				this.tipopagamento = value;
				this.OnPropertyChanged("TipoPagamento");
			}
		}
	}
}
