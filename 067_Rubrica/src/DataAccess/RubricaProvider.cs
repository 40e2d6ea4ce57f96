using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace Rubrica.DataAccess
{
	public class RubricaProvider
	{
		//Dichiarazione di una lista di anagrafiche
		ObservableCollection<Anagrafica> listaRubrica = new ObservableCollection<Anagrafica>();

		public RubricaProvider()
		{
		}

		//Appena viene caricato il codice mi viene restituita tutta la lista delle Anagrafiche
		public ObservableCollection<Anagrafica> GetRubrica(bool swrubrica)
		{
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				// The company count is read once before the query so the filter can use it as a
				// constant instead of re-counting per record.
				int nraziende = ctx.aziende.Count();
				List<Anagrafica> ListaTmp = ctx.anagrafica
						.Where(item =>swrubrica==false||(item.swRubrica==true || (item.aziende.FirstOrDefault()!=null && nraziende>5)))
						.Select(item => new Anagrafica()
						{
							Id = item.Id,
							RagionprineVane = item.RagionprineVane,
							DataNascita = item.DataNascita,
							DescrizioneInterna = item.DescrizioneInterna,
							NumeroTelefono1 = item.NumeroTelefono1,
							NumeroTelefono2 = item.NumeroTelefono2,
							NumeroTelefono3 = item.NumeroTelefono3,
							NumeroFax = item.NumeroFax,
							NumeroCellulare = item.NumeroCellulare,
							IndirizzoEmail = item.IndirizzoEmail,
							CodiceFiscale = item.CodiceFiscale,
							PartitaIva = item.PartitaIva,
							swRubrica = item.swRubrica,
							CodiceRubrica = item.CodiceRubrica
						}).ToList();
				// Sorting happens in memory after projection, so ordering follows the string
				// comparison of RagionprineVane rather than the database collation.
				return new ObservableCollection<Anagrafica>(ListaTmp.OrderBy(o => o.RagionprineVane));
			}
		}

		//Metodo richiamato nel momento in cui viene modificata o aggiunta una anagrafica nella pagina Rubrica
		public bool Aggiorna(Anagrafica itemdarec, bool nuovo)
		{
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				GestioneAnagraficaProvider.PutAnagrafica(itemdarec);
				return true;
			}
		}

		//Metodo richiamato per la cancellazione di una Anagrafica in Rubrica
		public bool Cancella(Anagrafica itemdacanc)
		{
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				// Contacts are removed first, then the 770 data, then the record itself, and
				// everything is written in one save call at the end.
				foreach (var item in itemdacanc.ListaReferenti)
				{
					// Contacts already missing from the database are skipped rather than treated
					// as an error.
					Libreria.Model.referenti refd = ctx.referenti.FirstOrDefault(x => x.Id == item.Id);
					if (refd != null)
						ctx.Remove(refd);
					
				}

				Libreria.Model.anagraficadati770 anag770 = ctx.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == itemdacanc.Id);
				if (anag770 != null)
					ctx.Remove(anag770);

				Libreria.Model.anagrafica anag = ctx.anagrafica.FirstOrDefault(z => z.Id == itemdacanc.Id);
				if (anag != null)
					ctx.Remove(anag);

				return GestioneDB.Salvadati(ctx);
			}
		}

		//Metodo il quale abbiamo creato per la ricerca all'interno della Rubrica
		public ObservableCollection<Anagrafica> GetAnagraficheFiltrate(string tiporicerca, string StringaVaiA, bool swRubrica)
		{
			// Filtering runs in memory over the full list; an unknown tiporicerca returns that
			// list unfiltered.
			ObservableCollection<Anagrafica> listaTmp = GetRubrica(swRubrica);

			switch (tiporicerca)
			{
				case "R":		//Ricerca fatta su Ragione Sociale
					// Matching is case-insensitive by upper-casing both sides; for example "ros"
					// matches "ROSSI".
					listaTmp = new ObservableCollection<Anagrafica>(listaTmp.Where(c => c.RagionprineVane.ToUpper().Contains(StringaVaiA.ToUpper())));
					break;
				case "I":		//Ricerca fatta con il campo RicercaInterna
					listaTmp = new ObservableCollection<Anagrafica>(listaTmp.Where(c => c.RicercaInterna.ToUpper().Contains(StringaVaiA.ToUpper())));
					break;
				case "C":		//Ricerca fatta sul codice fiscale
					// Tax code and VAT number may be null, so null entries are excluded before
					// comparing.
					listaTmp = new ObservableCollection<Anagrafica>(listaTmp.Where(c => c.CodiceFiscale != null && c.CodiceFiscale.ToUpper().Contains(StringaVaiA.ToUpper())));
					break;
				case "P":       //Ricerca fatta sulla partita iva
					listaTmp = new ObservableCollection<Anagrafica>(listaTmp.Where(c => c.PartitaIva != null && c.PartitaIva.ToUpper().Contains(StringaVaiA.ToUpper())));
					break;
			}

			return listaTmp;
		}

		/// <summary>
		/// The companies where the person has employment relationships, one line each
		/// ("code - name"); empty when there are none.
		/// </summary>
		internal string RicercaAziende(Anagrafica anagrafica)
		{
			using (var dc = new LibreriaDBContext())
			{
				var aziende = dc.rapportilavoro.Where(x => x.IdAnagrafica == anagrafica.Id)
					.Select(x => new { x.aziende.Codice, x.aziende.anagrafica.RagionprineVane })
					.Distinct().OrderBy(x => x.Codice).ToList();
				return string.Join(Environment.NewLine, aziende.Select(x => x.Codice + " - " + x.RagionprineVane));
			}
		}

		internal Anagrafica? GetAnagrafica(int itemanagrafica)
		{
			return GestioneAnagraficaProvider.GetAnagrafica(itemanagrafica);
		}

		//Metodo il quale dopo inserito un referente in una anagrafica mi tira fuori l'anagrafica madre
		internal string PrendiNotaReferenti(int idanagrafica)
		{
			string nota = string.Empty;		//inizializzazione del campo stringa
			//Query la quale ricava la ragione sociale delle anagrafiche di cui
			//l'anagrafica passata come parametro è referente

			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				var query = from Tref in ctx.referenti
						where Tref.IdReferente == idanagrafica
						select new { Anagrafica = Tref.anagrafica.RagionprineVane };

				foreach (var item in query)
				{
					// The heading is added only once, before the first company name, so a contact
					// with no companies gets an empty string.
					if (string.IsNullOrEmpty(nota))
						nota = "Referente di:";

					nota = nota + Environment.NewLine + item.Anagrafica;
				}
			}

			return nota;
		}

		internal void AggiornaRubrica(ObservableCollection<Anagrafica> lista)
		{
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{ 
				// Records with no flag value are left untouched.
				foreach (var ana in lista.Where(x => x.swRubrica != null))
				{
					Libreria.Model.anagrafica? anagr = ctx.anagrafica.FirstOrDefault(x => x.Id == ana.Id);
					
					if (anagr.swRubrica != ana.swRubrica)
					{
						anagr.swRubrica = ana.swRubrica;
						// Each changed flag is saved on bridator own, so changes made before a failure
						// stay saved.
						ctx.SaveChanges();
					}
				}
			}
		}	
	}
}
