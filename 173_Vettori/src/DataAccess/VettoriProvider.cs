/*
 * Reads and writes carrier rows, opening a new database context per call and pairing each row with
 * a registry record through GestioneAnagraficaProvider. GetVettori clears and refills one
 * collection held by the provider, so every caller shares the same instance. Accorpa moves the
 * clifor and movimentimagazzino references from one carrier to another, then deletes the first
 * carrier.
 */
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;

namespace Vettori.DataAccess
{
	public class VettoriProvider
	{
		ObservableCollection<Model.Vettori> listaVettori = new ObservableCollection<Model.Vettori>();
	
		public VettoriProvider()
		{
			
		}

		private void CaricaDati()
		{
			listaVettori.Clear();    //svuoto la collezione

			using (var dc = new LibreriaDBContext()) // effettuo una query sul db
			{
				foreach (vettori item in dc.vettori)
				{
					Model.Vettori c = new Model.Vettori();
					c.Id = item.Id;
					c.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);
					// Descrizione is copied from the registry name only at load time, and it is
					// the text the view model's list filter searches.
					c.Descrizione = c.Anagrafica.RagionprineVane;
					listaVettori.Add(c);
				}
			}
		}

		public ObservableCollection<Model.Vettori> GetVettori()
		{
			CaricaDati();   //carico i dati
			return listaVettori;
		}

		public bool Aggiorna(Model.Vettori itemdarec, bool nuovo)
		{
			using (LibreriaDBContext dc = new LibreriaDBContext())
			{
				vettori item = null;
				if (nuovo)
					item = new vettori();
				else
				{
					// FirstOrDefault gives null when no row has that Id, and the IdAnagrafica
					// assignment below then throws.
					item = dc.vettori.FirstOrDefault(z => z.Id == itemdarec.Id);
				}
				// The registry is saved first; bridator id then links the carrier.
				item.IdAnagrafica = GestioneAnagraficaProvider.PutAnagrafica(itemdarec.Anagrafica).Id;

				if (nuovo)
					dc.vettori.Add(item);   //aggiungo

				return GestioneDB.Salvadati(dc);
			}
		}

		public bool Cancella(Model.Vettori itemdacanc)   //non cancello l'anagrafica
		{
			using (LibreriaDBContext dc = new LibreriaDBContext())
			{
				vettori item = dc.vettori.FirstOrDefault(z => z.Id == itemdacanc.Id);
				if (item != null)
					dc.vettori.Remove(item);

				return GestioneDB.Salvadati(dc);
			}
		}

		internal void Accorpa(int idelementodaaccorpare, int idelementonuovo)
		{
			using (LibreriaDBContext dc = new LibreriaDBContext())
			{
				// First throws if the carrier to absorb does not exist, and it does so before any
				// row is changed.
				vettori elementodaeliminare = dc.vettori.First(x => x.Id == idelementodaaccorpare);

				var tclifor = dc.clifor.Where(tclifor => tclifor.IdVettore ==idelementodaaccorpare);
				foreach (var itemclifor in tclifor)
				{
					clifor clifordaaggiornare = dc.clifor.First(x => x.Id == itemclifor.Id);
					clifordaaggiornare.IdVettore = idelementonuovo;
				}

				var tmovmag = dc.movimentimagazzino.Where(tmovmag => tmovmag.IdVettore ==idelementodaaccorpare);
				foreach (var itemmovmag in tmovmag)
				{
					movimentimagazzino itemdaaggiornare = dc.movimentimagazzino.First(x => x.Id == itemmovmag.Id);
					itemdaaggiornare.IdVettore = idelementonuovo;
				}

				// The references are saved before the carrier is removed, so the delete runs only
				// once no clifor or movimentimagazzino row points at it.
				dc.SaveChanges();

				dc.vettori.Remove(elementodaeliminare);
				dc.SaveChanges();
			}
		}
	}
}
