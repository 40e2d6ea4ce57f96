using Condomini.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.DataContext;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Aziende = Condomini.Model.Aziende;

namespace Condomini.DataAccess
{
	/// <summary>
	/// Reads and saves the condominiums: the companies with their stairwells, fee types, tables of
	/// thousandths and units, and the offices that administer them.
	/// </summary>
	public class CondominiProvider
	{
		/// <summary>
		/// Every company as CaricaDati last read it, with the number of stairwells, fee types and
		/// tables it has.
		/// </summary>
		private List<(Aziende azienda, bool condominio)> listaaziende = new List<(Aziende, bool)>();

		/// <summary>
		/// The offices imported by TravasiGeco, by their code in the exported files: the office
		/// table has no code, and the companies imported after them name their office by it.
		/// </summary>
		private Dictionary<int, int> studitravasati = new Dictionary<int, int>();

		/// <summary>
		/// Reads every company with its address, town and administrator (the office's name). A
		/// company is a condominium when it has a table and a stairwell or a fee type.
		/// </summary>
		internal void CaricaDati()
		{
			listaaziende.Clear();
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var tapp = from Tazi in DNROC.aziende
						   select new
						   {
							   azienda = Tazi,
							   anagraficastudio = Tazi.studio.anagrafica,
							   scale = Tazi.condominiscale.Count(),
							   quote = Tazi.condominiquote.Count(),
							   tabelle = Tazi.condominitabelle.Count()
						   };

				foreach (var item in tapp.ToList())
				{
					var anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.azienda.IdAnagrafica);
					var aziendaB = new Aziende();
					GestioneDB.CopiaProprieta(RicercaAziendaProvider.GetAzienda(item.azienda.Id), aziendaB);
					aziendaB.Indirizzo = anagrafica.IndirizzoLegaleCompleto;
					aziendaB.DescrizioneComune = anagrafica.DescrizioneComuneLegale;
					if (item.anagraficastudio != null) aziendaB.Amministratore = item.anagraficastudio.RagionprineVane;
					listaaziende.Add((aziendaB, !((item.scale == 0 && item.quote == 0) || item.tabelle == 0)));
				}
			}
		}

		internal ObservableCollection<Aziende> CaricaAziende()
		{
			return new ObservableCollection<Aziende>(listaaziende.Select(x => x.azienda).OrderBy(x => x.RagionprineVane));
		}

		internal ObservableCollection<Aziende> CaricaCondomini()
		{
			return new ObservableCollection<Aziende>(listaaziende.Where(x => x.condominio).Select(x => x.azienda).OrderBy(x => x.RagionprineVane));
		}

		internal ObservableCollection<Studio> CaricaStudi()
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var lista = from Tstu in DNROC.studio
							orderby Tstu.anagrafica.RagionprineVane
							select new Studio { Id = Tstu.Id, IdAnagrafica = Tstu.IdAnagrafica, RagionprineVane = Tstu.anagrafica.RagionprineVane };
				return new ObservableCollection<Studio>(lista.ToList());
			}
		}

		/// <summary>
		/// Fills the condominium with its stairwells, tables (each with its stairwells' thousandths),
		/// fee types and units, each unit with its owner, tenant, yearly data, thousandths and fees.
		/// </summary>
		internal void CaricaDatiCondominio(Aziende azienda)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				azienda.ListaScale = new ObservableCollection<Condominiscale>(DNROC.condominiscale.Where(x => x.IdAzienda == azienda.Id).OrderBy(x => x.Codice).ToList()
					.Select(x => GestioneDB.CopiaProprieta(x, new Condominiscale())));
				azienda.ListaQuote = new ObservableCollection<Condominiquote>(DNROC.condominiquote.Where(x => x.IdAzienda == azienda.Id).OrderBy(x => x.Codice).ToList()
					.Select(x => GestioneDB.CopiaProprieta(x, new Condominiquote())));
				azienda.ListaTabelle = new ObservableCollection<Condominitabelle>();
				foreach (var item in DNROC.condominitabelle.Where(x => x.IdAzienda == azienda.Id).OrderBy(x => x.Codice).ToList())
				{
					var tab = GestioneDB.CopiaProprieta(item, new Condominitabelle());
					foreach (var itemscala in DNROC.condominitabellescale.Where(x => x.IdTabella == item.Id).ToList())
					{
						var scatab = GestioneDB.CopiaProprieta(itemscala, new Condominitabellescale());
						var scala = azienda.ListaScale.FirstOrDefault(x => x.Id == itemscala.IdScala);
						if (scala != null) { scatab.Scala = scala.Codice; scatab.Descrizione = scala.Descrizione; }
						tab.ListaScale.Add(scatab);
					}
					azienda.ListaTabelle.Add(tab);
				}

				azienda.ListaCondomini = new ObservableCollection<Model.Condomini>();
				var condomini = from Tcon in DNROC.condomini
								where Tcon.condominiscale.IdAzienda == azienda.Id
								select new
								{
									condomino = Tcon,
									datiannuali = Tcon.condominidatiannuali,
									millesimi = Tcon.condominimillesimi,
									quote = Tcon.condominiquotecondomini
								};
				foreach (var item in condomini.ToList())
				{
					var condo = GestioneDB.CopiaProprieta(item.condomino, new Model.Condomini());
					condo.AnagraficaProprietario = GestioneAnagraficaProvider.GetAnagrafica(condo.IdAnagraficaProprietario);
					if (condo.IdAnagraficaConduttore != null) condo.AnagraficaConduttore = GestioneAnagraficaProvider.GetAnagrafica(condo.IdAnagraficaConduttore.Value);
					foreach (var itemda in item.datiannuali) condo.ListaDatiAnnuali.Add(GestioneDB.CopiaProprieta(itemda, new Condominidatiannuali()));
					foreach (var itemm in item.millesimi.OrderBy(x => azienda.ListaTabelle.FirstOrDefault(t => t.Id == x.IdTabella)?.Codice))
					{
						var mil = GestioneDB.CopiaProprieta(itemm, new Condominimillesimi());
						var tabella = azienda.ListaTabelle.FirstOrDefault(x => x.Id == itemm.IdTabella);
						if (tabella != null) { mil.Tabella = tabella.Codice; mil.Descrizione = tabella.Descrizione; }
						condo.ListaMillesimi.Add(mil);
					}
					foreach (var itemq in item.quote)
					{
						var quo = GestioneDB.CopiaProprieta(itemq, new Condominiquotecondomini());
						var quota = azienda.ListaQuote.FirstOrDefault(x => x.Id == itemq.IdQuota);
						if (quota != null)
						{
							quo.Quota = quota.Codice;
							quo.Descrizione = Libreria.Condomini.DescrizioneQuota(quota.Descrizione, quota.TipoRata, quo.Rata, quo.Anno);
						}
						condo.ListaQuote.Add(quo);
					}
					azienda.ListaCondomini.Add(condo);
				}
			}
		}

		#region Aggiornamenti

		/// <summary>
		/// Saves one row of the screens into its table: the row with the same Id is updated, an Id
		/// of 0 (or of a row no longer there) adds a new one, and the key the database gives is
		/// written back into the screen's row.
		/// </summary>
		private static T Salva<T>(LibreriaDBContext DNROC, object item) where T : class, new()
		{
			var chiave = item.GetType().GetProperty("Id");
			var chiavetabella = typeof(T).GetProperty("Id");
			object id = Convert.ChangeType(chiave.GetValue(item), chiavetabella.PropertyType);
			T dato = Convert.ToInt32(id) == 0 ? null : DNROC.Set<T>().Find(id);
			if (dato == null)
			{
				dato = GestioneDB.CopiaProprieta(item, new T(), true);
				DNROC.Set<T>().Add(dato);
			}
			else GestioneDB.CopiaProprieta(item, dato);
			DNROC.SaveChanges();
			chiave.SetValue(item, Convert.ChangeType(chiavetabella.GetValue(dato), chiave.PropertyType));
			return dato;
		}

		private static void Salva<T>(object item) where T : class, new()
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext()) Salva<T>(DNROC, item);
		}

		private static void Cancella<T>(int id) where T : class
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				T dato = DNROC.Set<T>().Find(id);
				if (dato != null) DNROC.Remove(dato);
				DNROC.SaveChanges();
			}
		}

		/// <summary>
		/// Saves the company of a condominium with its code and office (TravasiGeco).
		/// </summary>
		internal void AggiornaAzienda(Aziende azienda)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var dato = Salva<Libreria.Model.aziende>(DNROC, azienda);
				dato.Studio = azienda.IdStudio;
				DNROC.SaveChanges();
			}
		}

		/// <summary>
		/// Saves an office (TravasiGeco) and keeps its code, by which the companies find it.
		/// </summary>
		internal void AggiornaStudio(Studio studio)
		{
			Salva<Libreria.Model.studio>(studio);
			studitravasati[studio.Codice] = studio.Id;
		}

		internal void AggiornaScale(Condominiscale scala) => Salva<Libreria.Model.condominiscale>(scala);

		internal void AggiornaQuote(Condominiquote quota) => Salva<Libreria.Model.condominiquote>(quota);

		/// <summary>
		/// Saves the table and the thousandths of each of its stairwells.
		/// </summary>
		internal void AggiornaTabelle(Condominitabelle tabella)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				Salva<Libreria.Model.condominitabelle>(DNROC, tabella);
				foreach (var item in tabella.ListaScale)
				{
					item.IdTabella = tabella.Id;
					Salva<Libreria.Model.condominitabellescale>(DNROC, item);
				}
			}
		}

		internal void AggiornaTabelleScale(Condominitabellescale scala) => Salva<Libreria.Model.condominitabellescale>(scala);

		/// <summary>
		/// Saves the unit and its thousandths in each table.
		/// </summary>
		internal void AggiornaCondomino(Model.Condomini condomino)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				Salva<Libreria.Model.condomini>(DNROC, condomino);
				foreach (var item in condomino.ListaMillesimi)
				{
					item.IdCondomino = condomino.Id;
					Salva<Libreria.Model.condominimillesimi>(DNROC, item);
				}
			}
		}

		internal void AggiornaDatiAnnuali(Condominidatiannuali dati) => Salva<Libreria.Model.condominidatiannuali>(dati);

		internal void AggiornaCondominidatiannuali(Condominidatiannuali dati) => AggiornaDatiAnnuali(dati);

		internal void AggiornaCondominimillesimi(Condominimillesimi millesimi) => Salva<Libreria.Model.condominimillesimi>(millesimi);

		internal void AggiornaQuotaCondomino(Condominiquotecondomini quota) => Salva<Libreria.Model.condominiquotecondomini>(quota);

		internal void AggiornaCondominiquotecondomini(Condominiquotecondomini quota) => AggiornaQuotaCondomino(quota);

		internal void CancellaScale(Condominiscale scala) => Cancella<Libreria.Model.condominiscale>(scala.Id);

		internal void CancellaQuote(Condominiquote quota) => Cancella<Libreria.Model.condominiquote>(quota.Id);

		internal void CancellaDatiAnnuali(Condominidatiannuali dati) => Cancella<Libreria.Model.condominidatiannuali>(dati.Id);

		internal void CancellaQuotaCondomino(Condominiquotecondomini quota) => Cancella<Libreria.Model.condominiquotecondomini>(quota.Id);

		/// <summary>
		/// Deletes the table with the thousandths of its stairwells and units.
		/// </summary>
		internal void CancellaTabelle(Condominitabelle tabella)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				DNROC.condominitabellescale.RemoveRange(DNROC.condominitabellescale.Where(x => x.IdTabella == tabella.Id));
				DNROC.condominimillesimi.RemoveRange(DNROC.condominimillesimi.Where(x => x.IdTabella == tabella.Id));
				DNROC.SaveChanges();
			}
			Cancella<Libreria.Model.condominitabelle>(tabella.Id);
		}

		/// <summary>
		/// Deletes the unit with its yearly data, thousandths and fees.
		/// </summary>
		internal void CancellaCondomino(Model.Condomini condomino)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				DNROC.condominidatiannuali.RemoveRange(DNROC.condominidatiannuali.Where(x => x.IdCondomino == condomino.Id));
				DNROC.condominimillesimi.RemoveRange(DNROC.condominimillesimi.Where(x => x.IdCondomino == condomino.Id));
				DNROC.condominiquotecondomini.RemoveRange(DNROC.condominiquotecondomini.Where(x => x.IdCondomino == condomino.Id));
				DNROC.SaveChanges();
			}
			Cancella<Libreria.Model.condomini>(condomino.Id);
		}

		#endregion

		#region Ricerche dei travasi

		/// <summary>
		/// The office imported with that code, or null.
		/// </summary>
		internal int? CercaStudio(object codice)
		{
			if (codice == null || !studitravasati.TryGetValue(Convert.ToInt32(codice), out int id)) return null;
			return id;
		}

		/// <summary>
		/// The company with that code, or 0.
		/// </summary>
		internal short CercaAzienda(object codice)
		{
			if (codice == null) return 0;
			short cod = Convert.ToInt16(codice);
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
				return DNROC.aziende.Where(x => x.Codice == cod).Select(x => x.Id).FirstOrDefault();
		}

		/// <summary>
		/// The stairwell with that code in the company with that code, or 0.
		/// </summary>
		internal int CercaScala(object azienda, object codice)
		{
			short idazienda = CercaAzienda(azienda);
			string cod = codice?.ToString();
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
				return DNROC.condominiscale.Where(x => x.IdAzienda == idazienda && x.Codice == cod).Select(x => x.Id).FirstOrDefault();
		}

		internal int CercaTabella(object azienda, object codice)
		{
			short idazienda = CercaAzienda(azienda);
			string cod = codice?.ToString();
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
				return DNROC.condominitabelle.Where(x => x.IdAzienda == idazienda && x.Codice == cod).Select(x => x.Id).FirstOrDefault();
		}

		internal int CercaQuota(object azienda, object codice)
		{
			if (codice == null) return 0;
			short idazienda = CercaAzienda(azienda);
			short cod = Convert.ToInt16(codice);
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
				return DNROC.condominiquote.Where(x => x.IdAzienda == idazienda && x.Codice == cod).Select(x => x.Id).FirstOrDefault();
		}

		/// <summary>
		/// The unit with that internal number in the stairwell of the company, or 0.
		/// </summary>
		internal int CercaCondomino(object azienda, object scala, object interno)
		{
			int idscala = CercaScala(azienda, scala);
			string cod = interno?.ToString();
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
				return DNROC.condomini.Where(x => x.IdScala == idscala && x.Interno == cod).Select(x => x.Id).FirstOrDefault();
		}

		#endregion
	}
}
