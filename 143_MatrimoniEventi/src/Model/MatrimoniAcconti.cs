/*
 * A bindable model of one document tied to a Cassa record and optionally to an event, with type,
 * date, number, amount, payment type, text, a flag and a receipt number. Each setter stores its
 * value and raises OnPropertyChanged with its own name. TipoDocumento also fires
 * OnFatturaAccontoEvent whenever it is set to "FT", so listeners can react to that document type
 * as soon as it is chosen.
 */
using Libreria;
using System;

namespace MatrimoniEventi.Model
{
	public class MatrimoniAcconti : ZENRELORModel
	{
		private int id;
		private int idcassa;
		private string tipodocumento;
		private DateTime datadocumento;
		private int numerodocumento;
		private decimal importo;
		private int idtipoincasso;
		private string testodocumento;
		private int? idevento;
		private bool swacconto;
		private string numeroscontrino;

		public delegate void OnFatturaAcconto();
		/// <summary>
		/// Starts with an empty lambda, so the invocation in the TipoDocumento setter does not
		/// throw a NullReferenceException when nobody has subscribed.
		/// </summary>
		public event OnFatturaAcconto OnFatturaAccontoEvent = new OnFatturaAcconto(() => { });

		public int Id
		{
			get { return this.id; }
			set
			{
				this.id = value;
				this.OnPropertyChanged("Id");
			}
		}

		public int IdCassa
		{
			get { return this.idcassa; }
			set
			{
				this.idcassa = value;
				this.OnPropertyChanged("IdCassa");
			}
		}

		public string TipoDocumento
		{
			get { return this.tipodocumento; }
			set
			{
				this.tipodocumento = value;
				this.OnPropertyChanged("TipoDocumento");

				// Fires on every assignment of "FT", including assigning the same value again, and
				// only after the property-changed notification. The comparison is case-sensitive,
				// so "ft" does not fire it.
				if (this.tipodocumento == "FT")
					this.OnFatturaAccontoEvent();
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

		public int NumeroDocumento
		{
			get { return this.numerodocumento; }
			set
			{
				this.numerodocumento = value;
				this.OnPropertyChanged("NumeroDocumento");
			}
		}

		public decimal Importo
		{
			get { return this.importo; }
			set
			{
				this.importo = value;
				this.OnPropertyChanged("Importo");
			}
		}

		public int IdTipoIncasso
		{
			get { return this.idtipoincasso; }
			set
			{
				this.idtipoincasso = value;
				this.OnPropertyChanged("IdTipoIncasso");
			}
		}

		public string TestoDocumento
		{
			get { return this.testodocumento; }
			set
			{
				this.testodocumento = value;
				this.OnPropertyChanged("TestoDocumento");
			}
		}

		public int? IdEvento
		{
			get { return this.idevento; }
			set
			{
				this.idevento = value;
				this.OnPropertyChanged("IdEvento");
			}
		}

		public bool swAcconto
		{
			get { return this.swacconto; }
			set
			{
				this.swacconto = value;
				this.OnPropertyChanged("swAcconto");
			}
		}

		public string NumeroScontrino
		{
			get { return this.numeroscontrino; }
			set
			{
				this.numeroscontrino = value;
				this.OnPropertyChanged("NumeroScontrino");
			}
		}
	}
}
