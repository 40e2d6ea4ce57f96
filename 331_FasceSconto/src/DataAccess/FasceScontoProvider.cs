/*
 * Keeps the discount bands of the current company. A band points to a base net price list, an
 * alternative net price list and an alternative band, and it holds rules by producer, discount
 * category and unit, each rule holding quantity tiers. GetListiniVendita reads the whole tree in
 * one projected query, and the lookup methods fill the pickers. Writes go level by level: a band
 * is saved before its rules and a rule before its tiers, since each insert returns its new Id into
 * the model the next level links to. Deletes run the other way, tiers first, while LeggiUtilizzi
 * and AzzeraMovimenti report and clear the other rows that name a band.
 */
using System.Collections.ObjectModel;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using FasceSconto.Model;

namespace FasceSconto.DataAccess
{
    /// <summary>
    /// Reads and writes the discount bands (listinovendita) of the current company, their rules
    /// (scontimagazzino with IdListinoVendita) and the rules' quantity tiers
    /// (scontimagazzinosconti), with the lookups and the rows that use a band.
    /// </summary>
    public class FasceScontoProvider
    {
        /// <summary>
        /// The company's bands by code, or the one band with that id, each with the codes of its
        /// linked lists and its rules with their names and tiers.
        /// </summary>
        public ObservableCollection<Listinovendita> GetListiniVendita(int? id)
        {
            ObservableCollection<Listinovendita> lista = new ObservableCollection<Listinovendita>();
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // A null id returns all of the company's bands. A given id is still filtered by
                // the current company, so a band of another company is not returned. The
                // alternative band's code is read by a subquery on the same table, and the tiers
                // are sorted by quantity in the database.
                var righe = dc.listinovendita.AsNoTracking()
                    .Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && (id == null || x.Id == id))
                    .OrderBy(x => x.Codice)
                    .Select(x => new
                    {
                        Fascia = x,
                        CodiceListinoBase = x.prezzinetti.CodiceListino,
                        CodiceListinoAlternativo = x.prezzinetti_IdListinoAlternativo.CodiceListino,
                        CodiceFasciaAlternativa = dc.listinovendita.Where(a => a.Id == x.IdListinoVenditaAlternativo).Select(a => a.Codice).FirstOrDefault(),
                        Sconti = x.scontimagazzino.Select(s => new
                        {
                            Sconto = s,
                            Produttore = s.produttori.Descrizione,
                            CategoriaSconto = s.categoriasconto.Descrizione,
                            UnitaMisura = s.unitamisure.Codice,
                            Dettaglio = s.scontimagazzinosconti.OrderBy(d => d.QuantitaScaglione).ToList()
                        }).ToList()
                    })
                    .ToList();

                // Each band row is copied into the model, and then the codes read through
                // navigations and subqueries are set on top of the copy.
                foreach (var riga in righe)
                {
                    Listinovendita l = GestioneDB.CopiaProprieta(riga.Fascia, new Listinovendita());
                    l.CodiceListinoBase = riga.CodiceListinoBase;
                    l.CodiceListinoAlternativo = riga.CodiceListinoAlternativo;
                    l.CodiceFasciaAlternativa = riga.CodiceFasciaAlternativa;
                    l.ListaSconti = new ObservableCollection<Scontimagazzino>();
                    // The rules are sorted in memory by the names they point to. A rule with no
                    // producer has a null name, so it sorts before the named ones.
                    foreach (var sc in riga.Sconti.OrderBy(x => x.Produttore).ThenBy(x => x.CategoriaSconto).ThenBy(x => x.UnitaMisura))
                    {
                        Scontimagazzino s = GestioneDB.CopiaProprieta(sc.Sconto, new Scontimagazzino());
                        s.Produttore = sc.Produttore;
                        s.CategoriaSconto = sc.CategoriaSconto;
                        s.UnitaMisura = sc.UnitaMisura;
                        // The tiers keep the quantity order set in the query, so the lowest tier
                        // comes first.
                        s.ListaScontiDettaglio = new ObservableCollection<Scontimagazzinosconti>(
                            sc.Dettaglio.Select(d => GestioneDB.CopiaProprieta(d, new Scontimagazzinosconti())));
                        l.ListaSconti.Add(s);
                    }
                    lista.Add(l);
                }
            }
            return lista;
        }

        /// <summary>
        /// The company's net price lists, the base and alternative lists a band can draw from.
        /// </summary>
        public ObservableCollection<Prezzinetti> GetPrezziNetti()
        {
            // Only the Id, code and description are kept for the picker, and the lists are sorted
            // by code.
            ObservableCollection<Prezzinetti> lista = new ObservableCollection<Prezzinetti>();
            using (LibreriaDBContext dc = new LibreriaDBContext())
                foreach (var x in dc.prezzinetti.AsNoTracking().Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente).OrderBy(x => x.CodiceListino).ToList())
                    lista.Add(new Prezzinetti { Id = x.Id, CodiceListino = x.CodiceListino, Descrizione = x.Descrizione });
            return lista;
        }

        /// <summary>
        /// The lookups start with an empty choice: a rule without producer, category or unit
        /// applies to all of them.
        /// </summary>
        public ObservableCollection<Produttori> GetProduttori()
        {
            // The first element keeps all its properties at their defaults and stands for the
            // empty choice. Producers are then sorted by description.
            ObservableCollection<Produttori> lista = new ObservableCollection<Produttori> { new Produttori() };
            using (LibreriaDBContext dc = new LibreriaDBContext())
                foreach (var x in dc.produttori.AsNoTracking().OrderBy(x => x.Descrizione).ToList())
                    lista.Add(new Produttori { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione });
            return lista;
        }

        public ObservableCollection<UnitaMisure> GetUnitaMisure()
        {
            // Same pattern as producers, with the empty unit first and the units then sorted by
            // code.
            ObservableCollection<UnitaMisure> lista = new ObservableCollection<UnitaMisure> { new UnitaMisure() };
            using (LibreriaDBContext dc = new LibreriaDBContext())
                foreach (var x in dc.unitamisure.AsNoTracking().OrderBy(x => x.Codice).ToList())
                    lista.Add(new UnitaMisure { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione });
            return lista;
        }

        public ObservableCollection<CategoriaSconto> GetCategoriaSconto()
        {
            // Same pattern again: the empty category comes first and the categories are then
            // sorted by code.
            ObservableCollection<CategoriaSconto> lista = new ObservableCollection<CategoriaSconto> { new CategoriaSconto() };
            using (LibreriaDBContext dc = new LibreriaDBContext())
                foreach (var x in dc.categoriasconto.AsNoTracking().OrderBy(x => x.Codice).ToList())
                    lista.Add(new CategoriaSconto { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione });
            return lista;
        }

        /// <summary>
        /// Inserts (nuovo) or updates the band; a new band gets back its Id, which its rules need.
        /// </summary>
        public bool Aggiorna(Listinovendita itemdarec, bool nuovo)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // On update, First throws if the band no longer exists, whereas Cancella tolerates
                // a missing row. The fields are assigned one by one, so the model's looked-up
                // codes and its ListaSconti are never written here.
                Libreria.Model.listinovendita x = nuovo ? new Libreria.Model.listinovendita()
                    : dc.listinovendita.First(z => z.Id == itemdarec.Id);
                x.IdAzienda = itemdarec.IdAzienda;
                x.Codice = itemdarec.Codice;
                x.Descrizione = itemdarec.Descrizione;
                x.IdListinoBase = itemdarec.IdListinoBase;
                x.IdListinoAlternativo = itemdarec.IdListinoAlternativo;
                x.IdListinoVenditaAlternativo = itemdarec.IdListinoVenditaAlternativo;
                x.swCumuloPrezziSconto = itemdarec.swCumuloPrezziSconto;
                x.swInversionePrezzoAcquisto = itemdarec.swInversionePrezzoAcquisto;
                if (nuovo)
                    dc.listinovendita.Add(x);
                // The Id is copied back only when Salvadati reports success. After a failed insert
                // the model keeps its old Id, and calling again with nuovo true inserts again.
                bool rit = GestioneDB.Salvadati(dc);
                if (rit)
                    itemdarec.Id = x.Id;
                return rit;
            }
        }

        /// <summary>
        /// Deletes the band together with its rules and their tiers.
        /// </summary>
        public bool Cancella(Listinovendita itemdacanc)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // The tiers are reached through their rule's IdListinoVendita, so they are removed
                // even though they do not name the band. Other rows that name the band, such as
                // those listed by LeggiUtilizzi, are not touched here.
                dc.scontimagazzinosconti.RemoveRange(dc.scontimagazzinosconti.Where(z => z.scontimagazzino.IdListinoVendita == itemdacanc.Id));
                dc.scontimagazzino.RemoveRange(dc.scontimagazzino.Where(z => z.IdListinoVendita == itemdacanc.Id));
                // A band that is already gone is not an error. The rule and tier removals still go
                // into the save, and the result is whatever Salvadati returns.
                Libreria.Model.listinovendita x = dc.listinovendita.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (x != null)
                    dc.listinovendita.Remove(x);
                return GestioneDB.Salvadati(dc);
            }
        }

        /// <summary>
        /// The rows that name the band, other than its own rules: customers, agents' commissions,
        /// promotions, other bands (as their alternative) and warehouse movements ("Movimenti").
        /// </summary>
        public ObservableCollection<StampaUtilizzo> LeggiUtilizzi(int idlistinovendita)
        {
            ObservableCollection<StampaUtilizzo> lista = new ObservableCollection<StampaUtilizzo>();
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // Each block reads one table and labels its lines with Tabella. The result lists
                // customers first, then agents' commissions, promotions, bands and movements.
                foreach (var x in dc.clifor.Where(z => z.IdListinoVendita == idlistinovendita)
                             .Select(z => new { z.Codice, z.anagrafica.RagionprineVane }).ToList())
                    lista.Add(new StampaUtilizzo { Tabella = "Clienti", Rigo = x.Codice + " " + x.RagionprineVane });

                // The commission row reaches the agent's customer record to show that agent's code
                // and name.
                foreach (var x in dc.agentiprovvigioni.Where(z => z.IdListinoVendita == idlistinovendita)
                             .Select(z => new { z.agenti.clifor.Codice, z.agenti.clifor.anagrafica.RagionprineVane }).ToList())
                    lista.Add(new StampaUtilizzo { Tabella = "Provvigioni agenti", Rigo = x.Codice + " " + x.RagionprineVane });

                // Distinct turns the several articles of one promotion into a single line per
                // promotion.
                foreach (var x in dc.promozioniarticoli.Where(z => z.IdListinoVendita == idlistinovendita)
                             .Select(z => new { z.promozioni.CodicePromozione, z.promozioni.Descrizione }).Distinct().ToList())
                    lista.Add(new StampaUtilizzo { Tabella = "Promozioni", Rigo = x.CodicePromozione + " " + x.Descrizione });

                // These are the bands that use this band as their alternative. AzzeraMovimenti
                // does not clear them.
                foreach (var x in dc.listinovendita.Where(z => z.IdListinoVenditaAlternativo == idlistinovendita)
                             .Select(z => new { z.Codice, z.Descrizione }).ToList())
                    lista.Add(new StampaUtilizzo { Tabella = "Fasce sconto", Rigo = x.Codice + " " + x.Descrizione });

                // The movements are sorted by document date, and each is shown as its number
                // followed by the date in dd/MM/yyyy form.
                foreach (var x in dc.movimentimagazzino.Where(z => z.IdListinoVendita == idlistinovendita)
                             .OrderBy(z => z.DataDocumento).Select(z => new { z.NumeroDocumento, z.DataDocumento }).ToList())
                    lista.Add(new StampaUtilizzo { Tabella = "Movimenti", Rigo = x.NumeroDocumento + " del " + x.DataDocumento.ToString("dd/MM/yyyy") });
            }
            return lista;
        }

        /// <summary>
        /// Clears the band from the warehouse movements that name it, so that it can be deleted.
        /// </summary>
        public void AzzeraMovimenti(int idlistinovendita)
        {
            // ExecuteUpdate sends one UPDATE statement straight to the database, without loading
            // the movements and without SaveChanges. It does not touch the other tables that
            // LeggiUtilizzi lists.
            using (LibreriaDBContext dc = new LibreriaDBContext())
                dc.movimentimagazzino.Where(z => z.IdListinoVendita == idlistinovendita)
                    .ExecuteUpdate(s => s.SetProperty(z => z.IdListinoVendita, (int?)null));
        }

        /// <summary>
        /// Inserts (nuovo) or updates the rule; a new rule gets back its Id, which its tiers need.
        /// </summary>
        public bool AggiornaSconto(Scontimagazzino itemdarec, bool nuovo)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // The rule is written field by field, like the band. Its tiers are not saved here
                // and go through AggiornaDettaglio, while its looked-up names stay in the model
                // only.
                Libreria.Model.scontimagazzino x = nuovo ? new Libreria.Model.scontimagazzino()
                    : dc.scontimagazzino.First(z => z.Id == itemdarec.Id);
                x.IdAzienda = itemdarec.IdAzienda;
                x.IdListinoVendita = itemdarec.IdListinoVendita;
                x.IdFornitore = itemdarec.IdFornitore;
                x.IdProduttore = itemdarec.IdProduttore;
                x.IdCategoriaSconto = itemdarec.IdCategoriaSconto;
                x.IdUnitaMisura = itemdarec.IdUnitaMisura;
                x.TipoSconto = itemdarec.TipoSconto;
                if (nuovo)
                    dc.scontimagazzino.Add(x);
                // As for bands, the Id goes back to the model only after a successful save,
                // because the tiers of a new rule need it.
                bool rit = GestioneDB.Salvadati(dc);
                if (rit)
                    itemdarec.Id = x.Id;
                return rit;
            }
        }

        /// <summary>
        /// Deletes the rule together with its tiers.
        /// </summary>
        public bool CancellaSconto(Scontimagazzino itemdacanc)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // The tiers are marked for removal before the rule, so the single save deletes
                // them together with the rule.
                dc.scontimagazzinosconti.RemoveRange(dc.scontimagazzinosconti.Where(z => z.IdScontiMagazzino == itemdacanc.Id));
                Libreria.Model.scontimagazzino x = dc.scontimagazzino.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (x != null)
                    dc.scontimagazzino.Remove(x);
                return GestioneDB.Salvadati(dc);
            }
        }

        public bool AggiornaDettaglio(Scontimagazzinosconti itemdarec, bool nuovo)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // Unlike bands and rules, a tier is copied through CopiaProprieta with its third
                // argument true instead of field by field. On update, First throws if the tier no
                // longer exists.
                Libreria.Model.scontimagazzinosconti x = nuovo ? new Libreria.Model.scontimagazzinosconti()
                    : dc.scontimagazzinosconti.First(z => z.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, x, true);
                if (nuovo)
                    dc.scontimagazzinosconti.Add(x);
                bool rit = GestioneDB.Salvadati(dc);
                if (rit)
                    itemdarec.Id = x.Id;
                return rit;
            }
        }

        public bool CancellaDettaglio(Scontimagazzinosconti itemdacanc)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // A tier that is already gone is skipped, and the save still runs and returns
                // Salvadati's result.
                Libreria.Model.scontimagazzinosconti x = dc.scontimagazzinosconti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (x != null)
                    dc.scontimagazzinosconti.Remove(x);
                return GestioneDB.Salvadati(dc);
            }
        }
    }
}
