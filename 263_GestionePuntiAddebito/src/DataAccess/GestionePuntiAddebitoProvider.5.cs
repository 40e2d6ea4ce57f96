/*
 * Loads and rewrites billing-point sessions (rows of gestionepuntiaddebito) and the charges linked
 * to them. Each method opens its own LibreriaDBContext and copies rows into model objects with
 * GestioneDB.CopiaProprieta. Charge rows are joined to their article to add descriptions, a VAT
 * code and a weight-sale flag. Lookups by IdPuntiAddebito skip rows whose Stato is "C". The waiter
 * list listacamerieri is a class field shared by CaricaListaCamerieri and
 * PopolaGestionePuntiAddebito.
 */
using Libreria;
using Libreria.EntityClasses.SqlBulk;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaHotel;
using LibreriaHotel.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;


namespace GestionePuntiAddebito.DataAccess
{
	public partial class GestionePuntiAddebitoProvider
	{

		/// <summary>
		/// Builds a new model for every session row whose Stato is not "C"; the collection is empty
		/// when none match.
		/// </summary>
		public ObservableCollection<Model.GestionePuntiAddebito> CaricaListaGestionePuntiAddebito()
		{
			ObservableCollection<Model.GestionePuntiAddebito> lista = new ObservableCollection<Model.GestionePuntiAddebito>();
			Model.GestionePuntiAddebito modello;

			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				foreach (gestionepuntiaddebito record in DNROC.gestionepuntiaddebito.Where(z => z.Stato != "C"))
				{
					modello = new Model.GestionePuntiAddebito();
					GestioneDB.CopiaProprieta(record, modello);
					lista.Add(modello);
				}
			}

			return lista;
		}

		/// <summary>
		/// Hands out the shared field itself, so changes made by the caller also affect the waiter
		/// lookup in PopolaGestionePuntiAddebito.
		/// </summary>
		public ObservableCollection<Model.Camerieri> CaricaListaCamerieri()
		{
			return listacamerieri;
		}

		/// <summary>
		/// Appends charges to the caller's list without clearing it, and only when an open session
		/// exists for the current billing point; otherwise the list is left as it was.
		/// </summary>
		public void CaricaGestionePuntoAddebito(Model.ParametriGestione TParametriGestione, ObservableCollection<Model.Addebiti> listaaddebiti)
		{
			// obvitix supplies the hotel-services VAT code that VarieHotel.CodiceIvaServizio
			// receives for each article.
			Obvitix obvitix = VarieHotel.GetObviTix();
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				gestionepuntiaddebito record = DNROC.gestionepuntiaddebito.FirstOrDefault(z => z.IdPuntiAddebito== TParametriGestione.GestionePuntiAddebitoCorrente.IdPuntiAddebito && z.Stato != "C");
				if (record != null)
				{
					// This assignment must come before the query below, whose where clause reads
					// this Id.
					TParametriGestione.GestionePuntiAddebitoCorrente.Id = record.Id;
					//Creo lista
					var query = from Taddebiti in DNROC.addebiti
								join Tart in DNROC.articoli on Taddebiti.IdServizi equals Tart.Id
								where Taddebiti.IdGestionePuntiAddebito == TParametriGestione.GestionePuntiAddebitoCorrente.Id
								select new { Taddebiti, addebitiannotazioni = (from z in DNROC.addebitiannotazioni where z.IdAddebiti == Taddebiti.Id select z).ToList(), Tart };
					// The inner join on IdServizi drops any charge without a matching article;
					// annotations are gathered separately for each charge.
					foreach (var rriga in query.ToList())
					{
						Model.Addebiti addebito = new Model.Addebiti();
						GestioneDB.CopiaProprieta(rriga.Taddebiti, addebito);
						addebito.DescrizioneServizio = rriga.Tart.Descrizione;
						addebito.DescrizioneServizioPerStampa = rriga.Tart.DescrizioneRegistratoreCassa;
						addebito.CodiceIvaServizio = VarieHotel.CodiceIvaServizio(rriga.Tart.CodiceIva, rriga.Tart.swCodiceIvaServiziAlberghieri, obvitix.CodiceIvaServiziAlberghieri);
						addebito.ComandaSeparazione = rriga.Taddebiti.swComandaSepara;
						addebito.swVenditaPeso = false;
						// Only an article flag of exactly true marks weight sale; null and false
						// both leave false.
						if (rriga.Tart.htlswVenditaPeso == true) addebito.swVenditaPeso = true;
						//Carico le date annotazioni presenti
						foreach (var on in rriga.addebitiannotazioni)
						{
							// The list is created on first use, so a charge without annotations
							// keeps whatever ListaAddebitiAnnotazioni CopiaProprieta left.
							if (addebito.ListaAddebitiAnnotazioni == null) addebito.ListaAddebitiAnnotazioni = new ObservableCollection<Model.Addebitiannotazioni>();
							Model.Addebitiannotazioni annotazioniaddebd = new Model.Addebitiannotazioni();
							GestioneDB.CopiaProprieta(on, annotazioniaddebd);
							// The description is taken from the annotation row that this charge
							// annotation refers to.
							annotazioniaddebd.Descrizione = on.annotazioni.Descrizione;
							addebito.ListaAddebitiAnnotazioni.Add(annotazioniaddebd);
						}
						listaaddebiti.Add(addebito);
					}
				}
			}
		}


		/// <summary>
		/// Carica una gestione punti addebiti
		/// </summary>
		public void CaricaGestionePuntiAddebito(Model.GestionePuntiAddebito TGestionePuntiAddebito)
		{

			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var query = from p in DNROC.gestionepuntiaddebito
							where p.IdPuntiAddebito == TGestionePuntiAddebito.IdPuntiAddebito && p.Stato != "C"
							select p;

				// Each Count() runs the query again. With exactly one open session the model is
				// filled from it; with several, its fields are left untouched and only the list
				// below is built.
				if (query.Count() == 0) return;
				if (query.Count() == 1) PopolaGestionePuntiAddebito(query.FirstOrDefault(), TGestionePuntiAddebito);

				// The list gets one entry per open session, in the order the query returns them.
				TGestionePuntiAddebito.ListaGestionePuntiAddebito = new ObservableCollection<Tabelle>();

				int i = 1;
				foreach (gestionepuntiaddebito record in query)
				{
					Tabelle tabella = new Tabelle();
					tabella.Id = record.Id;
					tabella.Descrizione = record.Raggruppamento;
					// A grouping without bridator own label is named by position, starting at 1, so the
					// second unnamed one reads "RAGGRUPPAMENTO 2".
					if (string.IsNullOrEmpty(tabella.Descrizione)) tabella.Descrizione = "RAGGRUPPAMENTO " + i.ToString("0");
					// A session with a nonzero IdCassa gets a suffix, so an unnamed second session
					// reads "RAGGRUPPAMENTO 2 (CONTO EMESSO)".
					if (record.IdCassa.IsNullOrZero() == false) tabella.Descrizione += " (" + "CONTO EMESSO" + ")";
					TGestionePuntiAddebito.ListaGestionePuntiAddebito.Add(tabella);
					i++;
				}
			}
		}

		/// <summary>
		/// Looks the session up by Id without checking Stato. The list is reset first, so it is
		/// empty even when no row is found.
		/// </summary>
		public void CaricaGestionePuntiAddebitoId(Model.GestionePuntiAddebito TGestionePuntiAddebito, int idgestionepuntiaddebito)
		{
			TGestionePuntiAddebito.ListaGestionePuntiAddebito = new ObservableCollection<Tabelle>();
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				gestionepuntiaddebito record = DNROC.gestionepuntiaddebito.FirstOrDefault(z => z.Id == idgestionepuntiaddebito);
				if (record != null)
				{
					PopolaGestionePuntiAddebito(record, TGestionePuntiAddebito);
				}
			}
		}

		private void PopolaGestionePuntiAddebito(gestionepuntiaddebito record, Model.GestionePuntiAddebito TGestionePuntiAddebito)
		{
			GestioneDB.CopiaProprieta(record, TGestionePuntiAddebito);
			// An Id missing from listacamerieri sets Cameriere to null. Without IdCameriere, the
			// previous Cameriere is kept.
			if (record.IdCameriere.HasValue) TGestionePuntiAddebito.Cameriere = listacamerieri.FirstOrDefault(z => z.Id == record.IdCameriere.Value);
		}

		/// <summary>
		/// Merges the session TGestionePuntiAddebito.Id into idgestionipunitaddebitonew: charges
		/// are moved, the old session is deleted, and its covers are added to the target.
		/// </summary>
		public void ModificaGestionePuntiAddebito(Model.GestionePuntiAddebito TGestionePuntiAddebito, int idgestionipunitaddebitonew)
		{

			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				//sposto gli addebiti alla nuova gestione
				IQueryable<addebiti> alladd = DNROC.addebiti.Where(z => z.IdGestionePuntiAddebito == TGestionePuntiAddebito.Id);
				// The moved charges are tracked changes and are saved by the same SaveChanges call
				// as the removal.
				foreach (addebiti record in alladd)
					record.IdGestionePuntiAddebito =  idgestionipunitaddebitonew;

				//carico la vecchia e aggiorno i coperti
				gestionepuntiaddebito rgpuntiaddebitovecchio = DNROC.gestionepuntiaddebito.FirstOrDefault(z => z.Id == TGestionePuntiAddebito.Id);
				// The covers must be read before Remove, because the row is gone afterwards.
				int? ncopertitogliere = rgpuntiaddebitovecchio.Coperti;

				DNROC.gestionepuntiaddebito.Remove(rgpuntiaddebitovecchio);
				DNROC.SaveChanges();
				
				//Se avevo dei coperti sulla gestione che elimino allora li tolgo anche alla gestione nuova nella totalizzazione del conto 
				if (ncopertitogliere.IsNullOrZero() == false)
				{
					gestionepuntiaddebito rgpuntiaddebito = DNROC.gestionepuntiaddebito.FirstOrDefault(z => z.Id == idgestionipunitaddebitonew);
					// Example: the old session had 3 covers. A null target becomes 0, then 3; a
					// target of 2 becomes 5.
					if (rgpuntiaddebito.Coperti.IsNullOrZero() == true) rgpuntiaddebito.Coperti = 0;
					rgpuntiaddebito.Coperti = rgpuntiaddebito.Coperti + ncopertitogliere;
					DNROC.SaveChanges();

				}
			}
		}

		/// <summary>
		/// Returns the current entity's charges (by IdPrenotazioniComponenti) that belong to any
		/// session other than the current one and have no IdCassa. Annotations are not loaded here.
		/// </summary>
		public ObservableCollection<Model.Addebiti> CaricaAddebiti(Model.ParametriGestione TParametriGestione)
		{
			Obvitix obvitix = VarieHotel.GetObviTix();
			ObservableCollection<Model.Addebiti> lista = new ObservableCollection<Model.Addebiti>();
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var query = from Taddebiti in DNROC.addebiti
							join Tart in DNROC.articoli on Taddebiti.IdServizi equals Tart.Id
							where Taddebiti.IdPrenotazioniComponenti == TParametriGestione.EntitaCorrente.Id && Taddebiti.IdGestionePuntiAddebito != TParametriGestione.GestionePuntiAddebitoCorrente.Id && Taddebiti.IdCassa == null
							select new { Taddebiti, Tart };

				foreach (var rriga in query.ToList())
				{
					Model.Addebiti addebito = new Model.Addebiti();
					GestioneDB.CopiaProprieta(rriga.Taddebiti, addebito);
					addebito.DescrizioneServizio = rriga.Tart.Descrizione;
					addebito.DescrizioneServizioPerStampa = rriga.Tart.DescrizioneRegistratoreCassa;
					addebito.CodiceIvaServizio = VarieHotel.CodiceIvaServizio(rriga.Tart.CodiceIva, rriga.Tart.swCodiceIvaServiziAlberghieri, obvitix.CodiceIvaServiziAlberghieri);
					addebito.ComandaSeparazione = rriga.Taddebiti.swComandaSepara;
					addebito.swVenditaPeso = false;
					if (rriga.Tart.htlswVenditaPeso == true) addebito.swVenditaPeso = true;
					lista.Add(addebito);
				}
			}
			return lista;
		}
	}
}
