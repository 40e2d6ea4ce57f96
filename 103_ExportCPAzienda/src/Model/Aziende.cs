/*
 * Adds a Selezione flag to the shared company model and raises change notification, so the export
 * grid can tick companies.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;


namespace ExportCPAzienda.Model
{
	public class Aziende : GestioneAnagrafica.Model.Aziende
	{
		bool selezione;
		public bool Selezione
        {
			get { return selezione; }
			set { selezione = value; OnPropertyChanged("Selezione"); }
        }

	}
}
