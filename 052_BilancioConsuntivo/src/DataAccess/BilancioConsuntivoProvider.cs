/*
 * Loads condominium data from the database into the BilancioConsuntivo model, spreads the year-end
 * balance rows across tables, stairwells and each unit owner's thousandths, and builds one summary
 * row per unit. Each method opens and disposes its own LibreriaDBContext, and entity values reach
 * the model objects through GestioneDB.CopiaProprieta. CaricaDatiRiepilogo depends on the
 * in-memory state that CaricaDatiCondominio builds on the passed Aziende, so that method runs
 * first, followed by CaricaDati. CalcoloMovimenti rebuilds the calculated balance rows from "MG"
 * movements. AggiornaDato and CancellaDato edit single balance rows. Throughout, a null or empty
 * riparto code matches only rows whose CodiceRiparto is null.
 */
using BilancioConsuntivo.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Aziende = BilancioConsuntivo.Model.Aziende;
using Condomini = BilancioConsuntivo.Model.Condomini;

namespace BilancioConsuntivo.DataAccess
{
	public class BilancioConsuntivoProvider
	{
		private ObservableCollection<GestioneAnagrafica.Model.Comuni> listacomuni = new ObservableCollection<Comuni>();

		public BilancioConsuntivoProvider()
		{
			// The initial empty collection is replaced here by the one returned from
			// RicercaComuneProvider.ListaComuni.
			this.listacomuni = RicercaComuneProvider.ListaComuni;
		}

		/// <summary>
		/// Returns condominiums that have at least one table and at least one stairwell or quota,
		/// each with its stairwells and tables sorted by Codice; the final list is sorted by
		/// RagionprineVane.
		/// </summary>
		internal ObservableCollection<Aziende> CaricaCondomini()
		{
			ObservableCollection < Aziende > lista = new ObservableCollection<Aziende>();

			using ( LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var tapp = from Tazi in DNROC.aziende
						   select new 
						   {
							   azienda = Tazi,
							   studio = Tazi.studio,
							   anagraficastudio = Tazi.studio.anagrafica,
							   scale = Tazi.condominiscale.Count(),
							   quote = Tazi.condominiquote.Count(),
							   tabelle = Tazi.condominitabelle.Count(),
							   condomini = DNROC.condomini.Count(),
							   dettscale = Tazi.condominiscale,
							   detttabelle = Tazi.condominitabelle
						   };

				foreach (var item in tapp)
				{
					// Company and registry data come from the other providers by Id, not from the
					// query row; the query row supplies the counts, the studio and the detail
					// lists.
					var azienda = RicercaAziendaProvider.GetAzienda((int)item.azienda.Id);

					var anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.azienda.IdAnagrafica);

					var aziendaB = new BilancioConsuntivo.Model.Aziende();
					GestioneDB.CopiaProprieta(azienda, aziendaB);

					aziendaB.Indirizzo = anagrafica.IndirizzoLegaleCompleto;
					aziendaB.DescrizioneComune = anagrafica.DescrizioneComuneLegale;

					// Amministratore stays unset when the studio has no registry record.
					if (item.anagraficastudio != null) aziendaB.Amministratore = item.anagraficastudio.RagionprineVane;

					// Example: scale 0, quote 3, tabelle 1 is included; scale 2, quote 0, tabelle
					// 0 is excluded because a condominium with no tables has nothing to allocate.
					if (!((item.scale == 0 && item.quote == 0) || item.tabelle == 0))
					{

						foreach (var itemscale in item .dettscale)
						{
							var scala = new Condominiscale();
							GestioneDB.CopiaProprieta(itemscale, scala);
							aziendaB.ListaScale.Add(scala);
						}

						// The list is rebuilt rather than sorted in place, so anything holding the
						// old ListaScale reference does not see the order.
						aziendaB.ListaScale = new ObservableCollection<Condominiscale>(aziendaB.ListaScale.OrderBy(o => o.Codice));

						foreach (var itemtab in item.detttabelle)
						{
							var tab = new Condominitabelle();
							GestioneDB.CopiaProprieta(itemtab, tab);
							aziendaB.ListaTabelle.Add(tab);
						}

						aziendaB.ListaTabelle = new ObservableCollection<Condominitabelle>(aziendaB.ListaTabelle.OrderBy(o => o.Codice));

						lista.Add(aziendaB);
					}

				}
			}

			var newlista = new ObservableCollection<Aziende>(from x in lista
															orderby x.RagionprineVane
															 select x);

			return newlista;
		}

		/// <summary>
		/// Returns the distinct non-empty riparto codes used in the year's balance rows, wrapped as
		/// Tabelle with only Codice set and sorted. Rows with no code are left out, so the default
		/// group must be offered separately.
		/// </summary>
		internal ObservableCollection<Tabelle> CaricaCodiciRiparto(int idcondominio, int anno)
		{
			ObservableCollection<Tabelle> listaret = new ObservableCollection<Tabelle>();

			IQueryable<dynamic> query;

			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				query = from Trip in DNROC.condominiconsuntivo
				where Trip.IdCondominio == idcondominio && Trip.Anno == anno && !String.IsNullOrEmpty(Trip.CodiceRiparto)
				select new
				{
					CodiceRiparto = Trip.CodiceRiparto,
				};

				foreach (var item in query.Distinct())
				{
					listaret.Add(new Tabelle() { Codice = item.CodiceRiparto });
				}
			}

			var returno = new ObservableCollection<Tabelle>(from x in listaret
															orderby x.Codice
															select x);
			return returno;
		}

		/// <summary>
		/// Returns the balance rows of one condominium and year. An empty or null codiceriparto
		/// selects rows whose CodiceRiparto is null, and any other value selects an exact match.
		/// Results are sorted by table code, stairwell code, then Id.
		/// </summary>
		internal ObservableCollection<CondominiConsuntivo> CaricaDati(int idcondominio, int anno, string codiceriparto)
		{
			ObservableCollection<CondominiConsuntivo> listaret = new ObservableCollection<CondominiConsuntivo>();

			IQueryable<dynamic> query;

			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				query = from Trip in DNROC.condominiconsuntivo
						where Trip.IdCondominio == idcondominio && Trip.Anno == anno &&
						((string.IsNullOrEmpty(codiceriparto) && Trip.CodiceRiparto == null) || (!string.IsNullOrEmpty(codiceriparto) && Trip.CodiceRiparto == codiceriparto))
						select new
						{
							dato = Trip,
							tabella = Trip.condominitabelle,
							scala = Trip.condominiscale,
						};

				foreach (var item in query)
				{
					var cons = new CondominiConsuntivo();
					GestioneDB.CopiaProprieta(item.dato, cons);
					// Every row must have a table, because its Codice and Descrizione are read
					// with no null check. The stairwell is optional.
					cons.Tabella = item.tabella.Codice;
					if (item.scala != null) cons.Scala = item.scala.Codice;
					// Example: table "A" with description "Generale" gives "TABELLA A - Generale".
					cons.DescrizioneTabella = "TABELLA " + cons.Tabella + " - " + item.tabella.Descrizione;

					listaret.Add(cons);
				}
			}

			var returno = new ObservableCollection<CondominiConsuntivo>(from x in listaret
															orderby x.Tabella,x.Scala,x.Id
															select x);
			return returno;
		}

		/// <summary>
		/// Fills the passed Aziende in place by replacing its stairwell, table, quota and unit
		/// lists with fresh data from the database. First throws when no company has this Id.
		/// </summary>
		internal void CaricaDatiCondominio(Aziende azienda)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var tapp = from Tazi in DNROC.aziende
						   where Tazi.Id == azienda.Id
						   select new 
						   {
							   azienda = Tazi,
							   studio = Tazi.studio,
							   anagraficastudio = Tazi.studio.anagrafica,
							   scale = (from Tscale in Tazi.condominiscale
										select Tscale),
							   tabelle = (from Ttab in Tazi.condominitabelle
										  select new
										  {
											  tabella = Ttab,
											  scale = (from Ttabsca in Ttab.condominitabellescale
													   select new
													   {
														   tabellascala = Ttabsca,
														   scala = Ttabsca.condominiscale
													   })
										  }),
							   quote = (from Tquo in Tazi.condominiquote
										select Tquo),
							   condomini = (from Tcon in DNROC.condomini
											where Tcon.condominiscale.IdAzienda == (int)azienda.Id
											select new 
											{
												condomino = Tcon,
												datiannuali = Tcon.condominidatiannuali,
												quote = Tcon.condominiquotecondomini,
												millesimi = Tcon.condominimillesimi
											})
						   };

				var aziendaB = tapp.First();

				azienda.ListaScale = new ObservableCollection<Condominiscale>();
				azienda.ListaTabelle = new ObservableCollection<Condominitabelle>();
				azienda.ListaQuote = new ObservableCollection<Condominiquote>();
				azienda.ListaCondomini = new ObservableCollection<Condomini>();

				foreach (var item in aziendaB.scale)
				{
					var scala = new Condominiscale();
					GestioneDB.CopiaProprieta(item, scala);
					
					azienda.ListaScale.Add(scala);
				}

				foreach (var item in aziendaB.tabelle)
				{
					var tab = new Condominitabelle();
					GestioneDB.CopiaProprieta(item.tabella, tab);

					// Each table's stairwell links carry that stairwell's code and description,
					// and CaricaDatiRiepilogo reads their Millesimi.
					foreach (var subitem in item.scale)
					{ 
						var scatab = new Condominitabellescale();
						GestioneDB.CopiaProprieta(subitem.tabellascala, scatab);
						scatab.Scala = subitem.scala.Codice;
						scatab.Descrizione = subitem.scala.Descrizione;

						tab.ListaScale.Add(scatab);
					}
					
					azienda.ListaTabelle.Add(tab);
				}

				foreach (var item in aziendaB.quote)
				{
					var quo = new Condominiquote();
					GestioneDB.CopiaProprieta(item, quo);

					azienda.ListaQuote.Add(quo);
				}

				foreach (var item in aziendaB.condomini)
				{

					var condo = new Condomini();
					GestioneDB.CopiaProprieta(item.condomino, condo);
					azienda.ListaCondomini.Add(condo);

					// The owner's registry record is always fetched. The tenant's record is
					// fetched only when IdAnagraficaConduttore is set.
					condo.AnagraficaProprietario = GestioneAnagraficaProvider.GetAnagrafica(condo.IdAnagraficaProprietario);

					if (condo.IdAnagraficaConduttore != null)

						condo.AnagraficaConduttore = GestioneAnagraficaProvider.GetAnagrafica((int)condo.IdAnagraficaConduttore);

					foreach (var itemda in item.datiannuali)
					{
						var da = new Condominidatiannuali();
						GestioneDB.CopiaProprieta(itemda, da);

						condo.ListaDatiAnnuali.Add(da);
					}

					foreach (var itemm in item.millesimi)
					{
						var mil = new Condominimillesimi();
						GestioneDB.CopiaProprieta(itemm, mil);

						// This lookup needs ListaTabelle to be complete, which is why tables are
						// loaded before units.
						mil.Tabella = azienda.ListaTabelle.FirstOrDefault(x => x.Id == itemm.IdTabella).Codice;
						mil.Descrizione = azienda.ListaTabelle.FirstOrDefault(x => x.Id == itemm.IdTabella).Descrizione;
						condo.ListaMillesimi.Add(mil);

					}
				}

				azienda.ListaScale = new ObservableCollection<Condominiscale>(from o in azienda.ListaScale
																			  orderby o.Codice
																			  select o);
				azienda.ListaTabelle = new ObservableCollection<Condominitabelle>(from o in azienda.ListaTabelle
																				  orderby o.Codice
																				  select o);
				azienda.ListaQuote = new ObservableCollection<Condominiquote>(from o in azienda.ListaQuote
																			  orderby o.Codice
																			  select o);

				foreach (var item in azienda.ListaCondomini)
				{
					item.ListaMillesimi = new ObservableCollection<Condominimillesimi>(from o in item.ListaMillesimi
																					   orderby o.Tabella
																					   select o);
					// Each unit's quota list starts empty, and CaricaDatiRiepilogo adds the quota
					// amounts it allocates.
					item.ListaQuote = new ObservableCollection<Condominiquotecondomini>();
				}

			}
		}

		/// <summary>
		/// Works in three passes. It merges balance rows per table and stairwell, then allocates
		/// each merged Saldo to the units of that stairwell by thousandths, then builds one
		/// Riepilogo per unit sorted by stairwell and unit number. When swregistraquote is true,
		/// the allocated quotas are also written to the database.
		/// </summary>
		internal ObservableCollection<Riepilogo> CaricaDatiRiepilogo(Aziende condominio, int anno, string codiceriparto,bool swregistraquote,int meseregistrazione)
		{
			CaricaDatiCondominio(condominio);

			var listatemp = CaricaDati(condominio.Id, anno, codiceriparto);

			var lista = new ObservableCollection<CondominiConsuntivo>();

			foreach (var item in listatemp)
			{
				// Rows already tied to a stairwell are merged. The first row for a table and
				// stairwell pair is cloned, and later ones add their Dare and Avere to it.
				if (item.IdScala != null)
				{
					var rip = lista.FirstOrDefault(x => x.IdTabella == item.IdTabella && x.IdScala == item.IdScala);

					if (rip == null)
					{
						rip = item.Clone() as CondominiConsuntivo ;
						lista.Add(rip);
					}
					else
					{
						rip.Dare = rip.Dare.AggiungiValore(item.Dare);
						rip.Avere = rip.Avere.AggiungiValore(item.Avere);
					}
				}
				else
				{
					// A row with no stairwell is split across the table's stairwells that have
					// non-zero thousandths. Example: Saldo 1000, stairwell 300 of TotaleMillesimi
					// 1000 gives 300.00 in Dare.
					var tabella = condominio.ListaTabelle.First(x => x.Id == item.IdTabella);
					foreach (var tabs in tabella.ListaScale.Where(z => z.Millesimi != 0))
					{
						decimal valoreriparto = Math.Round((item.Saldo.ToDecimal() * tabs.Millesimi / tabella.TotaleMillesimi), 2);
						var rip = lista.FirstOrDefault(x => x.IdTabella == item.IdTabella && x.IdScala == tabs.IdScala);
						if (rip == null)
						{
							rip = item.Clone() as CondominiConsuntivo;
							rip.IdScala = tabs.IdScala;
							// The clone starts with empty Dare and Avere so that only the
							// allocated shares are summed into it.
							rip.Dare = null;
							rip.Avere = null;
							lista.Add(rip);
						}
						rip.Dare = rip.Dare.AggiungiValore(valoreriparto);
					}
				}
			}

			foreach (var item in lista)
			{
				var tabella = condominio.ListaTabelle.First(x => x.Id == item.IdTabella);

				var tabscala = tabella.ListaScale.FirstOrDefault(x => x.IdScala == item.IdScala);

				if (tabscala != null)
				{
					var condominii = condominio.ListaCondomini.Where(s => s.IdScala == item.IdScala);
					foreach (var uncond in condominii)
					{
						var uncondmil = uncond.ListaMillesimi.FirstOrDefault(x => x.IdTabella == tabella.Id);
						if (uncondmil != null && !uncondmil.Millesimi.IsNullOrZero())
						{
							// Example: merged Saldo 300, unit 50 thousandths, stairwell 300
							// thousandths gives ValoreRiparto 50.00, rounded to two decimals.
							uncondmil.ValoreRiparto = Math.Round(((decimal)item.Saldo * uncondmil.Millesimi.Value / (decimal)tabscala.Millesimi), 2);

							// When the table is linked to a quota, the unit's share is also added
							// to that quota in its ListaQuote, creating the entry on first use.
							if (tabella.IdQuotaRiparto != null)
							{
								var uncondquota = uncond.ListaQuote.FirstOrDefault(x => x.IdQuota == tabella.IdQuotaRiparto);

								if (uncondquota == null)
								{
									uncondquota = new Condominiquotecondomini() { IdQuota = tabella.IdQuotaRiparto.Value };
									uncond.ListaQuote.Add(uncondquota);
								}

								uncondquota.Importo += ((decimal?)uncondmil.ValoreRiparto).ToDecimal();
							}
						}
					}
				}
			}

			var returno = new ObservableCollection<Riepilogo>();

			foreach(var itemc in condominio.ListaCondomini)
			{
				var riep = new Riepilogo();
				riep.Scala = condominio.ListaScale.First(x => x.Id == itemc.IdScala).Codice;
				riep.Interno = itemc.Interno;
				riep.Condomino = itemc.AnagraficaProprietario.RagionprineVane;

				// Only the first six tables in ListaTabelle order, which is sorted by Codice, fill
				// QuotaTabella1 to QuotaTabella6 by reflection. For example, i = 0 sets
				// QuotaTabella1. Later tables do not appear in the summary.
				for (int i=0;i<6;i++)
				{
					if (i + 1 <= condominio.ListaTabelle.Count())
					{ 
						var tabella = condominio.ListaTabelle[i];
						var mil = itemc.ListaMillesimi.FirstOrDefault(x => x.IdTabella == tabella.Id);
						if (mil != null) riep.GetType().GetProperty("QuotaTabella" + (i + 1).ToString("0")).SetValue(riep, mil.ValoreRiparto);
					}
				}

				riep.BolletteEmesse = CaricaBolletteEmesse(itemc.Id, anno,codiceriparto);

				if (swregistraquote)
					foreach (var quota in itemc.ListaQuote)
						RegistraQuota(itemc.Id, quota.IdQuota, anno, meseregistrazione, quota.Importo, meseregistrazione);

				returno.Add(riep);
			}

			var retlista = new ObservableCollection<Riepilogo>(from x in returno
																orderby x.Scala, x.Interno
																select x);

			return retlista;
		}

		/// <summary>
		/// Sums the Importo of the owner's "BL" movements for the year and riparto code. The owner
		/// is found through the client or supplier record linked to the owner's registry Id.
		/// Returns null when there is no such record or no movements match.
		/// </summary>
		private decimal? CaricaBolletteEmesse(int idcondomino, int anno, string codiceriparto)
		{
			decimal? ret = null;

			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var condomino = DNROC.condomini.FirstOrDefault(x => x.Id == idcondomino);

				var clifor = DNROC.clifor.FirstOrDefault(x => x.IdAnagrafica == condomino.IdAnagraficaProprietario);

				if (clifor != null)
				{
					var movs = from Tmov in DNROC.condominimovimenti
							   where Tmov.IdClifor == clifor.Id && Tmov.Anno == anno && Tmov.Tipo== "BL" && ((string.IsNullOrEmpty(codiceriparto) && Tmov.CodiceRiparto == null) || (!string.IsNullOrEmpty(codiceriparto) && Tmov.CodiceRiparto == codiceriparto))
							   select new { movimento = Tmov, dettagli = Tmov.condominimovimentidettaglio };

					foreach (var item in movs.ToList())
					{
						ret = ret.AggiungiValore( item.movimento.Importo);
					}
				}
			}

			return ret;
		}

		/// <summary>
		/// Upserts one unit quota keyed by unit, quota, year and month. Importo is overwritten
		/// rather than added, so running it again for the same month replaces the earlier amount.
		/// </summary>
		private void RegistraQuota(int idcondomino, int idquota, int anno, int meseregistrazione, decimal importo, int rata)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var quoc = DNROC.condominiquotecondomini.FirstOrDefault(x => x.IdCondomino == idcondomino && x.IdQuota == idquota && x.Anno == anno && x.Mese == meseregistrazione);

				if (quoc == null)
				{
					quoc = new condominiquotecondomini();
					quoc.IdCondomino = idcondomino;
					quoc.IdQuota = idquota;
					quoc.Anno = anno;
					quoc.Mese = meseregistrazione;
				}

				quoc.Importo = importo;

				quoc.Rata = rata;

				// An Id of 0 marks a record created above that the context does not track yet.
				if (quoc.Id == 0) DNROC.condominiquotecondomini.Add(quoc);

				DNROC.SaveChanges();
			}
		}

		/// <summary>
		/// Inserts or updates one balance row from the model. The database Id is then written back
		/// to the model, so the next call on the same item updates it instead of inserting again.
		/// </summary>
		internal void AggiornaDato(CondominiConsuntivo item)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var dato = DNROC.condominiconsuntivo.FirstOrDefault(x => x.Id == item.Id);

				if (dato == null) dato = new condominiconsuntivo();

				GestioneDB.CopiaProprieta(item, dato);

				if (dato.Id == 0) DNROC.condominiconsuntivo.Add(dato);

				DNROC.SaveChanges();

				item.Id = dato.Id;
			}
		}

		internal void CancellaDato(CondominiConsuntivo item)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var dato = DNROC.condominiconsuntivo.FirstOrDefault(x => x.Id == item.Id);

				// A missing row is ignored, and SaveChanges then has nothing to write.
				if (dato != null) DNROC.Remove(dato);

				DNROC.SaveChanges();
			}
		}

		/// <summary>
		/// Rebuilds the calculated balance rows (swCalcolo true) for the condominium, year and
		/// riparto code from the details of "MG" movements. Rows without swCalcolo are left
		/// untouched.
		/// </summary>
		internal void CalcoloMovimenti(Aziende condominioCorrente, int annoCorrente, string codiceRiparto)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				var dati = DNROC.condominiconsuntivo.Where(x => x.IdCondominio == condominioCorrente.Id && x.Anno == annoCorrente && x.swCalcolo == true && ((string.IsNullOrEmpty(codiceRiparto) && x.CodiceRiparto == null) || (!string.IsNullOrEmpty(codiceRiparto) && x.CodiceRiparto == codiceRiparto))).ToList();

				foreach (var item in dati) DNROC.Remove(item);

				// The deletions are saved before rebuilding so that the lookup below cannot find
				// and add onto the old calculated rows.
				DNROC.SaveChanges();

				var movimenti = from Tmov in DNROC.condominimovimenti
								where Tmov.IdCondominio == condominioCorrente.Id && Tmov.Anno == annoCorrente && Tmov.Tipo == "MG" && ((string.IsNullOrEmpty(codiceRiparto) && Tmov.CodiceRiparto == null) || (!string.IsNullOrEmpty(codiceRiparto) && Tmov.CodiceRiparto == codiceRiparto))
								select new { movimento=Tmov,dettagli=Tmov.condominimovimentidettaglio };

				foreach (var item in movimenti.ToList())
				{ 
					foreach (var itemd in item.dettagli)
					{
						// A detail with no stairwell matches only rows with no stairwell, and one
						// with a stairwell matches that stairwell exactly.
						var dato = DNROC.condominiconsuntivo.FirstOrDefault(x => x.IdCondominio == condominioCorrente.Id && x.Anno == annoCorrente && ((string.IsNullOrEmpty(codiceRiparto) && x.CodiceRiparto == null) || (!string.IsNullOrEmpty(codiceRiparto) && x.CodiceRiparto == codiceRiparto)) && x.swCalcolo == true &&
							(x.IdTabella == itemd.IdTabella && ((itemd.IdScala == null && x.IdScala == null) || (itemd.IdScala != null && x.IdScala == itemd.IdScala))));

						if (dato == null)
						{ 
							dato=new Libreria.Model.condominiconsuntivo ();

							dato.IdCondominio = (short)condominioCorrente.Id;
							dato.Anno = annoCorrente;
							dato.CodiceRiparto = codiceRiparto;
							dato.swCalcolo = true;
							dato.IdTabella = (int)itemd.IdTabella;
							dato.IdScala = itemd.IdScala;
						}

						// Zero or positive amounts go to Dare, and negative ones go to Avere as
						// absolute values. Example: details +100 and -40 on the same table and
						// stairwell give Dare 100 and Avere 40.
						if (itemd.Importo >= 0)
							dato.Dare = dato.Dare.AggiungiValore(itemd.Importo);
						else dato.Avere = dato.Avere.AggiungiValore(Math.Abs(itemd.Importo));

						if (dato.Id == 0) DNROC.condominiconsuntivo.Add(dato);

						// Saving after each detail makes the rows created so far visible to the
						// lookup above when later details reuse the same table and stairwell.
						DNROC.SaveChanges();
					}
				}
			}
		}
	}
}
