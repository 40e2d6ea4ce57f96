/*
 * A serializable, bindable model of a payment type: a description plus optional flags and codes.
 * Every property, Id included, is nullable, so a new or partly filled instance holds nulls rather
 * than defaults. Setters store the value and raise OnPropertyChanged; the IDataErrorInfo
 * validation requires only Descrizione.
 */
using Libreria;
using System;

namespace MatrimoniEventi.Model
{
	[Serializable]
	public class Tipiincassi : ZENRELORModel, System.ComponentModel.IDataErrorInfo
	{
		private int? id;
		private string descrizione;
		private byte? tipocbi;
		private bool? swcoordintecedolino;
		private int? sottocontocontabile;
		private bool? swcontanti;
		private int? pagamentoregistratorecassa;

		public int? Id
		{
			get { return this.id; }
			set
			{
				this.id = value;
				this.OnPropertyChanged("Id");
			}
		}

		/// <summary>
		/// Only the attribute declares the 40-character limit; the indexer does not check it.
		/// </summary>
		[Libreria.LunghezzaMax(40)]
		public string Descrizione
		{
			get { return this.descrizione; }
			set
			{
				this.descrizione = value;
				this.OnPropertyChanged("Descrizione");
			}
		}

		public byte? TipoCBI
		{
			get { return this.tipocbi; }
			set
			{
				this.tipocbi = value;
				this.OnPropertyChanged("TipoCBI");
			}
		}

		public bool? swCoordinteCedolino
		{
			get { return this.swcoordintecedolino; }
			set
			{
				this.swcoordintecedolino = value;
				this.OnPropertyChanged("swCoordinteCedolino");
			}
		}

		public int? SottocontoContabile
		{
			get { return this.sottocontocontabile; }
			set
			{
				this.sottocontocontabile = value;
				this.OnPropertyChanged("SottocontoContabile");
			}
		}

		public bool? swContanti
		{
			get { return this.swcontanti; }
			set
			{
				this.swcontanti = value;
				this.OnPropertyChanged("swContanti");
			}
		}

		public int? PagamentoRegistratoreCassa
		{
			get { return this.pagamentoregistratorecassa; }
			set
			{
				this.pagamentoregistratorecassa = value;
				this.OnPropertyChanged("PagamentoRegistratoreCassa");
			}
		}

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
				// IsValid is reset to true and turned false only when Descrizione is null or
				// empty, so it follows that single rule on every column query. A description made
				// only of spaces passes.
				this.IsValid = true;

				string requiredfield = "Campo obbligatorio";
				string result = null;

				if (string.IsNullOrEmpty(this.Descrizione))
				{
					this.IsValid = false;
					if (columnName == "Descrizione")
						result = requiredfield;
				}

				return result;
			}
		}
	}
}
