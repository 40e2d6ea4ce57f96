/*
 * Loads and saves the reference and per-company data behind the income statements: activity
 * sectors, a company with its yearly rows, activities, a representative, studios, income items,
 * VAT sectionals, reconciliation rows, taxonomies and CEE balance values. Every method opens its
 * own context in a using block, copies entity rows into new model objects and returns them, mostly
 * in ObservableCollections. Company-scoped reads filter on InfoGlobali.IdAziendaCorrente, so that
 * value must be set before they are called. Income items and taxonomies go through
 * LibreriaFilesContext and the rest through LibreriaDBContext. Writes report success with the
 * boolean from GestioneDB.Salvadati.
 */
using Libreria.Model;
using Libreria;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using LibreriaContabilita.Model;
using Libreria.DataContext;
using LibreriaContabilita;
using Microsoft.EntityFrameworkCore;
using DichiarazioneRedditi.Model;

namespace DichiarazioneRedditi.DataAccess
{
	/// <summary>
	/// Holds no fields: each method builds and disposes its own context, so one instance can serve
	/// any number of calls.
	/// </summary>
	public class DichiarazioneRedditiProvider
	{
		public DichiarazioneRedditiProvider()
		{
		}

		/// <summary>
		/// Returns every settoriattivita row, copying Id, Codice, Descrizione and swPredefinito by
		/// hand into new model objects. An empty table gives an empty collection.
		/// </summary>
		internal ObservableCollection<DichiarazioneRedditi.Model.Settoriattivita> LeggiAttivita()
		{

			var Attivita = new ObservableCollection<DichiarazioneRedditi.Model.Settoriattivita>();

			using (var DNROC = new LibreriaDBContext())
			{
				var temp = from Tatt in DNROC.settoriattivita
									 select new { attivita = Tatt };

				// The query is enumerated inside the using block, while the context is still open.
				foreach (var item in temp)
				{
					var tempatt = new DichiarazioneRedditi.Model.Settoriattivita();
					tempatt.Id = item.attivita.Id;
					tempatt.Codice = item.attivita.Codice;
					tempatt.Descrizione = item.attivita.Descrizione;
					tempatt.swPredefinito = item.attivita.swPredefinito;
					Attivita.Add(tempatt);
				}


			}
			return Attivita;
		}

		/// <summary>
		/// The yearly rows come from a subquery on IdAzienda inside the projection, so one round of
		/// enumeration brings the company and its years together.
		/// </summary>
		internal Model.Aziende LeggiAzienda(int idazienda)
		{
			var listaAziende = new Model.Aziende();
			using (var DNROC = new LibreriaDBContext())
			{
				var temp = from Tazi in DNROC.aziende
									 where Tazi.Id == idazienda
									 select new { azienda = Tazi, annuali = DNROC.aziendedatiannuali.Where(Tanno => Tanno.IdAzienda == Tazi.Id).ToList() };
				// Only the first matching company is copied, because of the break. If no company
				// has this id, the object keeps bridator defaults and still goes on to the registry
				// lookup below.
				foreach (var item in temp)
				{
					GestioneDB.CopiaProprieta(item.azienda, listaAziende);
					// IdStudio is filled from the entity's Studio column explicitly, after the
					// generic copy.
					listaAziende.IdStudio = item.azienda.Studio;
					// A new collection is assigned before adding, so ListaEsercizi holds only the
					// yearly rows read here.
					listaAziende.ListaEsercizi=new ObservableCollection<Aziendedatiannuali>();
					foreach (var esercizio in item.annuali)
					{
						var tempesercizio = new Aziendedatiannuali();
						GestioneDB.CopiaProprieta(esercizio, tempesercizio);
						listaAziende.ListaEsercizi.Add(tempesercizio);
					}
					break;
				}

			}
			// The registry is read after the context is disposed, keyed on the IdAnagrafica set by
			// the copy. The company's RagionprineVane is then taken from that registry.
			listaAziende.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(listaAziende.IdAnagrafica);
			listaAziende.RagionprineVane=listaAziende.Anagrafica.RagionprineVane;
			return listaAziende;
		}


		/// <summary>
		/// Keeps the current company's activities whose swAttivitaNoContabile is null or false. For
		/// three activities flagged null, false and true, the first two are returned.
		/// </summary>
		public ObservableCollection<DichiarazioneRedditi.Model.Aziendeattivita> CaricaAttivita()
		{
			var ListaAttivita = new ObservableCollection<Aziendeattivita>();
			using (var DNROC = new LibreriaDBContext())
			{
				var atttemp = from Tattivita in DNROC.aziendeattivita
							  where Tattivita.IdAziende == InfoGlobali.IdAziendaCorrente &&
									(Tattivita.swAttivitaNoContabile == null || Tattivita.swAttivitaNoContabile == false)
							  select new
							  {
								  // Each row carries the activity, a list of its site joined to
								  // that site's registry on IdAnagrafica (matched on the site Id),
								  // and its yearly rows matched on IdAttivita.
								  attivita = Tattivita,
								  sede = (from Tsede in DNROC.aziendesedi
										  join Tana in DNROC.anagrafica on Tsede.IdAnagrafica equals Tana.Id
										  where Tsede.Id == Tattivita.IdSede
										  select new { sede = Tsede, anagrafica = Tana }).ToList(),
								  annuali = DNROC.aziendeattivitadatiannuali.Where(Tanno => Tanno.IdAttivita == Tattivita.Id).ToList()
							  };

				// ToList materializes every row and its nested lists before the loop, while the
				// context is open.
				foreach (var riga in atttemp.ToList())
				{
					var att = new Aziendeattivita();
					GestioneDB.CopiaProprieta(riga.attivita, att);

					att.ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>();
					foreach (var esercizio in riga.annuali)
					{
						var tempesercizio = new Aziendeattivitadatiannuali();
						GestioneDB.CopiaProprieta(esercizio, tempesercizio);
						att.ListaEsercizi.Add(tempesercizio);
					}

					// IdRegione stays at bridator default unless the activity has a site whose registry
					// holds a ComuneLegale. When it does, First throws if ListaComuni has no entry
					// with that cadastral code.
					if (riga.sede != null && riga.sede.Count > 0)
					{
						// Only the first site entry is looked at, both for the null check and for
						// the ComuneLegale lookup.
						if (riga.sede.First().anagrafica != null && !string.IsNullOrEmpty(riga.sede.First().anagrafica.ComuneLegale))
							att.IdRegione = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == riga.sede.First().anagrafica.ComuneLegale).IdRegione;
					}
					ListaAttivita.Add(att);
				}

			}
			return ListaAttivita;
		}

		/// <summary>
		/// Returns the current company's first office holder whose Carica is 1, 2, 3, 7 or 13, or
		/// null if none matches. With several matches and no ordering, the database decides which
		/// one comes first.
		/// </summary>
		public DichiarazioneRedditi.Model.Aziendecarichprinevani LeggiRappresentante()
		{
			Model.Aziendecarichprinevani itemaz = null;
			using (var DNROC = new LibreriaDBContext())
			{
				var temp = DNROC.aziendecarichprinevani.FirstOrDefault(x =>x.IdAziende == InfoGlobali.IdAziendaCorrente &&
					(x.Carica == 1 || x.Carica == 2 || x.Carica == 3 || x.Carica == 7 || x.Carica == 13));
				if (temp != null)
				{
					itemaz = new Model.Aziendecarichprinevani();
					GestioneDB.CopiaProprieta(temp, itemaz);
					// The holder's registry is attached by IdAnagrafica while the context is still
					// open.
					itemaz.AnagraficaRappresentante = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(temp.IdAnagrafica);
				}
			}
			return itemaz;
		}

		/// <summary>
		/// Index 0 always holds a blank Studio, with the real ones after it. For example, two
		/// studios in the table give three entries.
		/// </summary>
		internal ObservableCollection<DichiarazioneRedditi.Model.Studio> LeggiStudi()
		{
			var studi = new ObservableCollection<Model.Studio>();
			var module = new Studio();
			studi.Add(module);
			using (var DNROC= new LibreriaDBContext())
			{
			// The inner join drops any studio with no matching anagrafica row. The ordering by
			// RagionprineVane is part of the query.
			var temp = DNROC.studio.Join(DNROC.anagrafica, c => c.IdAnagrafica, anagrafica => anagrafica.Id, (c, anagrafica) => new { c = c, anagrafica = anagrafica }).OrderBy(riga => riga.anagrafica.RagionprineVane).Select(riga => new Studio
			{
					Id=riga.c.Id,
					RagionprineVane=riga.anagrafica.RagionprineVane,
					PartitaIva=riga.anagrafica.PartitaIva,
					CodiceFiscale=riga.anagrafica.CodiceFiscale,
					TipologiaIndirizzoLegale=riga.anagrafica.TipologiaIndirizzoLegale,
					IndirizzoLegale=riga.anagrafica.IndirizzoLegale,
					NumeroCivicoLegale=riga.anagrafica.NumeroCivicoLegale,
					ComuneLegale=riga.anagrafica.ComuneLegale,
					CapLegale=riga.anagrafica.CapLegale,
					LocalitaLegale=riga.anagrafica.LocalitaLegale,
					NumeroTelefono1=riga.anagrafica.NumeroTelefono1,
					NumeroFax=riga.anagrafica.NumeroFax,
					IndirizzoEmail=riga.anagrafica.IndirizzoEmail
				
				}).ToList();
			// Each projected Studio is copied field by field into a new instance before it is
			// added after the blank one.
			foreach (var item in temp)
			{
				module = new Studio();
				module.Id = item.Id;
				module.RagionprineVane = item.RagionprineVane;
				module.PartitaIva = item.PartitaIva;
				module.CodiceFiscale = item.CodiceFiscale;
				module.TipologiaIndirizzoLegale = item.TipologiaIndirizzoLegale;
				module.IndirizzoLegale = item.IndirizzoLegale;
				module.NumeroCivicoLegale = item.NumeroCivicoLegale;
				module.ComuneLegale = item.ComuneLegale;
				module.CapLegale = item.CapLegale;
				module.LocalitaLegale = item.LocalitaLegale;
				module.NumeroTelefono1 = item.NumeroTelefono1;
				module.NumeroFax = item.NumeroFax;
				module.IndirizzoEmail = item.IndirizzoEmail;
				studi.Add(module);
				}
			}
			return studi;
		}

		/// <summary>
		/// Reads from LibreriaFilesContext. Each income item gets its per-year rows matched on
		/// IdVoceReddito.
		/// </summary>
		internal ObservableCollection<DichiarazioneRedditi.Model.Vociredditi> LeggiVoci()
		{

			var listaVoci = new ObservableCollection<Model.Vociredditi>();
			using (var DNROC = new LibreriaFilesContext())
			{
				var temp = from Tvoci in DNROC.vociredditi
						   select new { voce = Tvoci, esercizi = DNROC.vociredditiesercizio.Where(Tanno => Tanno.IdVoceReddito == Tvoci.Id).ToList() };

				// ToList loads every item and its year list before copying begins.
				foreach (var item in temp.ToList())
				{
					Model.Vociredditi itemmod = new Model.Vociredditi();
					GestioneDB.CopiaProprieta(item.voce, itemmod);
					itemmod.ListaEsercizi = new ObservableCollection<Model.Vociredditiesercizio>();
					foreach (var esercizi in item.esercizi)
					{
						Model.Vociredditiesercizio itemesemod = new Model.Vociredditiesercizio();
						GestioneDB.CopiaProprieta(esercizi, itemesemod);
						itemmod.ListaEsercizi.Add(itemesemod);
					}

					listaVoci.Add(itemmod);
				}


			}
			return listaVoci;
		}


		/// <summary>
		/// Copies every sezionaliiva row with no company filter.
		/// </summary>
		internal ObservableCollection<Sezionaliiva> GetSezionaliIva()
		{
			var sezionaliiva = new ObservableCollection<Sezionaliiva>();
			Sezionaliiva itemvoceiva = new Sezionaliiva();
			using (var DNROC = new LibreriaDBContext())
			{
				foreach (var item in DNROC.sezionaliiva)
				{
					itemvoceiva = new Sezionaliiva();
					GestioneDB.CopiaProprieta(item, itemvoceiva);
					sezionaliiva.Add(itemvoceiva);
				}
			}
			return sezionaliiva;
		}

		/// <summary>
		/// Copies every raccordoredditi row with no company filter.
		/// </summary>
		internal ObservableCollection<DichiarazioneRedditi.Model.Raccordoredditi> LeggiRaccordi()
		{
			var listaRaccordi = new ObservableCollection<Model.Raccordoredditi>();
			Model.Raccordoredditi itemmod = new Model.Raccordoredditi();
			using (var DNROC = new LibreriaDBContext())
			{
				foreach (var item in DNROC.raccordoredditi)
				{
					
					itemmod = new Model.Raccordoredditi();
					GestioneDB.CopiaProprieta(item, itemmod);
					listaRaccordi.Add(itemmod);
				}
			}
			return listaRaccordi;
		}


		/// <summary>
		/// Id 0 means insert: a new entity is created and added. Any other Id loads the stored row
		/// with that Id and copies itemdarec over it.
		/// </summary>
		internal bool AggiornaVoce(DichiarazioneRedditi.Model.Vociredditi itemdarec)
		{
			var fatto = true;
			using (var DNROC = new LibreriaFilesContext())
			{
				Libreria.Model.vociredditi modulo = null;
				if (itemdarec.Id == 0)
					modulo = new Libreria.Model.vociredditi();
				else
					modulo = DNROC.vociredditi.FirstOrDefault(z => z.Id == itemdarec.Id);
				GestioneDB.CopiaProprieta(itemdarec, modulo);
				if (itemdarec.Id == 0)
					DNROC.vociredditi.Add(modulo);
				// Only when Salvadati reports success is the entity's Id written back to
				// itemdarec. A new item sent with Id 0 then carries the saved Id, so a later call
				// updates it instead of inserting again.
				fatto = GestioneDB.Salvadati(DNROC);
				if (fatto)
					itemdarec.Id = modulo.Id;
			}

			return fatto;
		}

		/// <summary>
		/// Same insert-or-update flow as AggiornaVoce, applied to vociredditiesercizio.
		/// </summary>
		internal bool AggiornaVoceEsercizio(DichiarazioneRedditi.Model.Vociredditiesercizio itemdarec)
		{
			var fatto = true;
			using (var DNROC = new LibreriaFilesContext())
			{
				Libreria.Model.vociredditiesercizio modulo = null;
				if (itemdarec.Id == 0)
					modulo = new Libreria.Model.vociredditiesercizio();
				else
					modulo = DNROC.vociredditiesercizio.FirstOrDefault(z => z.Id == itemdarec.Id);
				GestioneDB.CopiaProprieta(itemdarec, modulo);
				if (itemdarec.Id == 0)
					DNROC.vociredditiesercizio.Add(modulo);
				fatto = GestioneDB.Salvadati(DNROC);
				if (fatto)
					itemdarec.Id = modulo.Id;
			}

			return fatto;
		}


		/// <summary>
		/// The year rows linked by IdVoceReddito are marked for removal before the item itself, and
		/// both go out in one Salvadati call.
		/// </summary>
		internal bool CancellaVoce(DichiarazioneRedditi.Model.Vociredditi itemdacanc)
		{
			var fatto = true;
			using (var DNROC = new LibreriaFilesContext())
			{
				var cancitem = DNROC.vociredditi.FirstOrDefault(z => z.Id == itemdacanc.Id);
				// An unknown Id removes nothing, but Salvadati still runs and its result is
				// returned.
				if (cancitem != null)
				{
					var listaesercizi = DNROC.vociredditiesercizio.Where(x => x.IdVoceReddito == cancitem.Id);
					foreach (var item in listaesercizi)
					{
						DNROC.vociredditiesercizio.Remove(item);
					}
					DNROC.vociredditi.Remove(cancitem);
				}
				fatto = GestioneDB.Salvadati(DNROC);
			}
			return fatto;
		}
		/// <summary>
		/// Removes one year row by Id. If no row has that Id, nothing is removed, but Salvadati
		/// still runs.
		/// </summary>
		internal bool CancellaVoceEsercizio(DichiarazioneRedditi.Model.Vociredditiesercizio itemdacanc)
		{
			var fatto = true;
			using (var DNROC = new LibreriaFilesContext())
			{
				var cancitem = DNROC.vociredditiesercizio.FirstOrDefault(z => z.Id == itemdacanc.Id);
				if (cancitem != null)
					DNROC.vociredditiesercizio.Remove(cancitem);
				fatto = GestioneDB.Salvadati(DNROC);
			}
			return fatto;
		}

		/// <summary>
		/// This reads the same table as LeggiAttivita but leaves swPredefinito at bridator default.
		/// </summary>
		public ObservableCollection<DichiarazioneRedditi.Model.Settoriattivita> GetSettoriAttivita()
		{
			ObservableCollection<DichiarazioneRedditi.Model.Settoriattivita> temp = new ObservableCollection<DichiarazioneRedditi.Model.Settoriattivita>();
			using (var DNROC = new LibreriaDBContext())
			{
				var attivita = from Tatt in DNROC.settoriattivita
						   select new { attivita = Tatt };

				foreach(var item in attivita)
				{
					var tempatt=new DichiarazioneRedditi.Model.Settoriattivita();
					tempatt.Id=item.attivita.Id;
					tempatt.Codice = item.attivita.Codice;
					tempatt.Descrizione= item.attivita.Descrizione;
					temp.Add(tempatt);
				}
					

			}
				return temp;
		}

		/// <summary>
		/// Reads every tassonomiabilanci row from LibreriaFilesContext and copies each into a new
		/// model object.
		/// </summary>
		internal ObservableCollection<Model.Tassonomiabilanci> GetTassonomie()
		{
			ObservableCollection<DichiarazioneRedditi.Model.Tassonomiabilanci> temp = new ObservableCollection<DichiarazioneRedditi.Model.Tassonomiabilanci>();
			using (var DNROC = new LibreriaFilesContext())
			{
				var tasso = from Tasso in DNROC.tassonomiabilanci
							select new { Tassonomiabilanci = Tasso };
				foreach (var tassonomia in tasso)
				{
					var tempTassonomia = new Model.Tassonomiabilanci();
					GestioneDB.CopiaProprieta(tassonomia.Tassonomiabilanci,tempTassonomia);
					temp.Add(tempTassonomia);
				}
			}
			return temp;
		}

		/// <summary>
		/// Insert-or-update on raccordoredditi in LibreriaDBContext, following the same Id 0 rule
		/// as AggiornaVoce.
		/// </summary>
		public bool AggiornaRaccordo(DichiarazioneRedditi.Model.Raccordoredditi itemdarec)
		{
			using (var DNROC = new LibreriaDBContext())
			{
				Libreria.Model.raccordoredditi modulo = null;
				if (itemdarec.Id == 0)
					modulo = new Libreria.Model.raccordoredditi();
				else
					modulo = DNROC.raccordoredditi.FirstOrDefault(z => z.Id == itemdarec.Id);
				GestioneDB.CopiaProprieta(itemdarec, modulo);

				if (itemdarec.Id == 0)
					DNROC.raccordoredditi.Add(modulo);
				// The Id is copied back before the save as well as after it, so on a failed insert
				// itemdarec keeps the entity's unsaved Id.
				itemdarec.Id = modulo.Id;
				var fatto = GestioneDB.Salvadati(DNROC);

				// Aggiorna i dati per il raccordo
				if (fatto)
				{

					// If the saved entity still shows Id 0, it is removed and added again with two
					// direct SaveChanges calls. These bypass Salvadati, so nothing here catches
					// their exceptions.
					if (modulo.Id == 0)
					{
						DNROC.raccordoredditi.Remove(modulo);
						DNROC.SaveChanges();
						DNROC.raccordoredditi.Add(modulo);
						DNROC.SaveChanges();

					}

					// The Id is written back once more after that step.
					itemdarec.Id = modulo.Id;
				}
				return fatto;
			}
		}

		/// <summary>
		/// Removes the reconciliation row with the given Id if it exists. Salvadati's result is
		/// returned either way.
		/// </summary>
		public bool CancellaRaccordo(DichiarazioneRedditi.Model.Raccordoredditi itemdacanc)
		{
			using (var DNROC = new LibreriaDBContext())
			{
				var modulo = DNROC.raccordoredditi.FirstOrDefault(z => z.Id == itemdacanc.Id);

				if (modulo != null)
					DNROC.raccordoredditi.Remove(modulo);

				return GestioneDB.Salvadati(DNROC);
			}
		}


		/// <summary>
		/// Returns the value rows of the current company's CEE balance for the given esercizio.
		/// Values are joined to their ceebilancio header on IdCeeBilancio, and the header is used
		/// only for filtering.
		/// </summary>
		internal ObservableCollection<Model.Ceebilanciovalori> LeggiValoriCEE(int esercizio)
		{
			ObservableCollection<DichiarazioneRedditi.Model.Ceebilanciovalori> valoricee = new ObservableCollection<Model.Ceebilanciovalori>();

			using (var DNROC = new LibreriaDBContext())
			{				
				var cee = from Tcee in DNROC.ceebilanciovalori
						  join bc in DNROC.ceebilancio on Tcee.IdCeeBilancio equals bc.Id
						  where bc.IdAzienda == InfoGlobali.IdAziendaCorrente && bc.Esercizio == esercizio
						  select new { Tcee, bc };

				// This second projection keeps only the value side of each joined pair.
				var temp = from valori in cee
						   select new { Cee = valori.Tcee };

				foreach (var item in temp)
				{
					var newcee = new Model.Ceebilanciovalori();
					GestioneDB.CopiaProprieta(item.Cee, newcee);
					valoricee.Add(newcee);
				}
			}
			return valoricee;
		}

	}
}
