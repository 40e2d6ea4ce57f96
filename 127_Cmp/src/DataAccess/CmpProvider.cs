/*
 * Reads what the average cost printout needs for one article in one warehouse, fiscal year and
 * sezionale. It takes the opening stock from the database and the movements from the warehouse
 * library. CmpVVM calls both methods from its background worker with the same filters.
 */
namespace Cmp.DataAccess
{
	using Cmp.Model;
	using GestioneAnagrafica.Model;
	using LibreriaMagazzino.DataAccess;
	using LibreriaMagazzino.Model;
	using System.Collections.ObjectModel;
	using System.Linq;
	using System.Windows;

	public class CmpProvider
	{
		public CmpProvider()
		{			
		}

		/// <summary>
		/// Copies only the opening quantity and value of the first matching row. With no match it
		/// still returns a new Giacenze, with both fields null.
		/// </summary>
		internal Giacenze GetGiacenza(int StampaEsercizio, int StampaIdDeposito, int StampaIdArticolo, short StampaSezionale)
		{
			Giacenze item = new Giacenze();

			ObservableCollection<Movimentimagazzinofifo> ListaMovimenti = new ObservableCollection<Movimentimagazzinofifo>();
			using (Libreria.DataContext.LibreriaDBContext dbContext = new Libreria.DataContext.LibreriaDBContext())
			{
				var giacenza = dbContext.giacenze.FirstOrDefault(x =>
					x.Esercizio == StampaEsercizio &&
					x.articolideposito.IdDeposito == StampaIdDeposito &&
					x.articolideposito.IdArticolo == StampaIdArticolo &&
					x.Sezionale == StampaSezionale);
				if (giacenza != null)
				{
					item.InizialeQuantita = giacenza.InizialeQuantita;
					item.InizialeValore = giacenza.InizialeValore;
				}
			}

			return item;
		}

		/// <summary>
		/// The article's movements in the warehouse, fiscal year and sezionale up to the given date,
		/// oldest first, as the average cost walk replays them; the library reads them newest first.
		/// </summary>
		internal ObservableCollection<Movimentimagazzinofifo> GetMovimenti(int StampaEsercizio, System.DateTime StampaDataFine, int StampaIdDeposito, int StampaIdArticolo, short StampaSezionale)
		{
			// Keeps movements dated on or before StampaDataFine; Reverse flips the order the
			// library returns them in.
			return new ObservableCollection<Movimentimagazzinofifo>(LibreriaMagazzino.Prezzi
				.GetMovimentiArticoliFiFo(StampaIdArticolo, StampaEsercizio, StampaIdDeposito, StampaSezionale)
				.Where(x => x.DataDocumento <= StampaDataFine).Reverse());
		}
	}
}
