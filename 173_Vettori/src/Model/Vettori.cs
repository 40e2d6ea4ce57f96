/*
 * Carrier model for WPF binding: Id and Anagrafica raise change notifications through the base
 * class, but Descrizione does not. The IDataErrorInfo indexer checks no column, so every call
 * returns null and sets IsValid to true, which the save command reads.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using System.Windows;

namespace Vettori.Model
{
    public class Vettori: ZENRELORModel, IDataErrorInfo
	{
		private int id;
		public int Id  //campo corrispondente in db
		{
			get
			{
				return id;
			}

			set
			{
				id = value;
				base.OnPropertyChanged("Id");
			}
		}

		private Anagrafica anagrafica;
		public Anagrafica Anagrafica  //campo corrispondente in db
		{
			get
			{
				return anagrafica;
			}

			set
			{
				anagrafica = value;
				base.OnPropertyChanged("Anagrafica");
			}
		}

		/// <summary>
		/// The provider sets this from the registry name, and it is not updated when the registry
		/// changes afterwards.
		/// </summary>
		public string Descrizione { get; set; }  //campo calcolato
		#region IDataErrorInfo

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
				this.IsValid = true;
				string result = null;

				switch (columnName)
				{
				}

				if (result != null)
					this.IsValid = false;

				return result;
			}
		}
		#endregion

	}
}
