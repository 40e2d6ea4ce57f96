/*
 * Reads and writes F24 payment delegations (deleghe), the tax rows (tributi) they draw on and the
 * usage rows (tributiutilizzo) that link the two. Methods that touch the database open a fresh
 * LibreriaDBContext and dispose it before returning. Loaders copy entities into Model objects with
 * GestioneDB.CopiaProprieta and build display lines by narrowing a list of candidates one field at
 * a time. A tax row's open amount is its Importo minus the sum of its usages, so AggiungiUtilizzo,
 * CancellaUtilizzo and the delete methods change what CaricaTributi and CaricaTributiResidui offer
 * next. Entity fields changed while loading, such as NumeroRate or the section rewrite done by
 * ImpostaSezione, are not saved, because those contexts end without a save.
 */
using Deleghe.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace Deleghe.DataAccess
{
    /// <summary>
    /// Holds no fields. Each method works through a context created and disposed within the call,
    /// so an instance carries nothing from one call to the next.
    /// </summary>
    public class DelegheProvider
    {
        public DelegheProvider()
        {
        }

        /// <summary>
        /// Builds the delegations of one company and period. Each delegation gets a Tributi list
        /// rebuilt from its usages, so a tax row drawn on several times by the same delegation
        /// shows as one line with the summed amount. The result is sorted by Numero.
        /// </summary>
        internal ObservableCollection<Model.Deleghe> CaricaDeleghe(int idazienda, int anno, int mese, VVModel.DelegheVVM delegheVVM)
        {
            // The F24 table is read once before the loops and then searched in memory for each
            // usage.
            ObservableCollection<Tabf24> listatributi = CaricaCodiciF24();
            ObservableCollection<Model.Deleghe> risposta = new ObservableCollection<Model.Deleghe>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Eager-loads the company, the usages and each usage's tax row, so the loops below
                // need no further queries.
                foreach (deleghe item in ctx.deleghe.Include(op => op.aziende).Include(op => op.tributiutilizzo).Include("tributiutilizzo.tributi").Where(x => x.IdAzienda == idazienda && x.Anno == anno && x.Mese == mese))
                {
                    Model.Deleghe del = new Model.Deleghe();
                    GestioneDB.CopiaProprieta(item, del);
                    del.Tributi = new ObservableCollection<Tributi>();
                    foreach (tributiutilizzo itemutilizzo in item.tributiutilizzo)
                    {
                        Model.Tributi itemtributo = null;
                        // The candidates start as the lines already built for this delegation with
                        // the same Codice. The steps below narrow them one field at a time.
                        ObservableCollection<Tributi> listatributitotale = new ObservableCollection<Tributi>(del.Tributi.Where(x => x.Codice == itemutilizzo.tributi.Codice));

                        var tf24 = listatributi.FirstOrDefault(x => x.Codice == itemutilizzo.tributi.Codice);
                        // tributodisplay is copied before NumeroRate may change below, so
                        // RataRegione sees the row as it is stored.
                        Tributi tributodisplay = new Tributi();
                        GestioneDB.CopiaProprieta(itemutilizzo.tributi, tributodisplay);
                        // For codes flagged swMeseRiferimento that have no rate number, NumeroRate
                        // is set on the tracked entity from the RataRegione text. int.Parse throws
                        // FormatException if that text is not an integer. The new value feeds the
                        // rate filter and the copy into a new line, but it is never saved here.
                        if (tf24 != null && tf24.swMeseRiferimento == true && FunzioniNumeriche.IsNullOrZero(itemutilizzo.tributi.NumeroRate))
                            itemutilizzo.tributi.NumeroRate = int.Parse(delegheVVM.RataRegione(tributodisplay));
                        // Each narrowing step runs only while candidates remain, and only when the
                        // usage's field is set, so a null field matches any candidate. Once the
                        // list is empty it stays empty, and a new line is created.
                        if (listatributitotale.Count() != 0)
                        {
                            if (itemutilizzo.tributi.Ente != null)
                            {
                                listatributitotale = new ObservableCollection<Tributi>(listatributitotale.Where(x => x.Ente == itemutilizzo.tributi.Ente));
                            }
                        }
                        if (listatributitotale.Count() != 0)
                        {
                            if (itemutilizzo.tributi.SedeRegione != null)
                            {
                                listatributitotale = new ObservableCollection<Tributi>(listatributitotale.Where(x => x.SedeRegione == itemutilizzo.tributi.SedeRegione));
                            }
                        }
                        if (listatributitotale.Count() != 0)
                        {
                            if (itemutilizzo.tributi.Matricola != null)
                            {
                                listatributitotale = new ObservableCollection<Tributi>(listatributitotale.Where(x => x.Matricola == itemutilizzo.tributi.Matricola));
                            }
                        }
                        if (listatributitotale.Count() != 0)
                        {
                            if (itemutilizzo.tributi.PeriodoDa != null)
                            {
                                listatributitotale = new ObservableCollection<Tributi>(listatributitotale.Where(x => x.PeriodoDa == itemutilizzo.tributi.PeriodoDa));
                            }
                        }
                        if (listatributitotale.Count() != 0)
                        {
                            if (itemutilizzo.tributi.PeriodoA != null)
                            {
                                listatributitotale = new ObservableCollection<Tributi>(listatributitotale.Where(x => x.PeriodoA == itemutilizzo.tributi.PeriodoA));
                            }
                        }
                        if (listatributitotale.Count() != 0)
                        {
                            // This step runs only when NumeroRate is nonzero, and then both
                            // NumeroRata and NumeroRate must match. For example, a usage that is
                            // rate 2 of 4 joins only a line that is also 2 of 4.
                            if (!FunzioniNumeriche.IsNullOrZero(itemutilizzo.tributi.NumeroRate))
                            {
                                listatributitotale = new ObservableCollection<Tributi>(listatributitotale.Where(x => x.NumeroRata == itemutilizzo.tributi.NumeroRata && x.NumeroRate == itemutilizzo.tributi.NumeroRate));
                            }
                        }
                        if (listatributitotale.Count() != 0)
                        {
                            // TipoImporto is compared with no null guard, so a debit and a credit
                            // with the same code stay on separate lines.
                            listatributitotale = new ObservableCollection<Tributi>(listatributitotale.Where(x => x.TipoImporto == itemutilizzo.tributi.TipoImporto));
                        }
                        if (listatributitotale.Count() != 0)
                        {
                            // When several lines survive every filter, the first one is used.
                            itemtributo = listatributitotale.First();
                        }
                        // The first usage of a tax line creates the entry with bridator amount set to
                        // zero; every usage, including that first one, then adds bridator amount.
                        if (itemtributo == null)
                        {
                            itemtributo = new Tributi();
                            GestioneDB.CopiaProprieta(itemutilizzo.tributi, itemtributo);
                            itemtributo.Importo = 0;
                            itemtributo.Utilizzi = new ObservableCollection<Tributiutilizzo>();
                            del.Tributi.Add(itemtributo);
                        }
                        // Example: usages of 40 and 60 from the same tax row give one line with
                        // Importo 100 and two Utilizzi entries.
                        itemtributo.Importo += itemutilizzo.Importo;
                        // Utilizzi keeps each usage's Id, which is the key CancellaUtilizzo takes.
                        itemtributo.Utilizzi.Add(new Tributiutilizzo() { Id = itemutilizzo.Id, Importo = itemutilizzo.Importo });

                    }
                    risposta.Add(del);
                }
            }
            // Sorting happens after the context is closed and produces a new collection; the one
            // filled in the loop is discarded.
            risposta = new ObservableCollection<Model.Deleghe>(risposta.OrderBy(o => o.Numero));
            return risposta;
        }

        /// <summary>
        /// Builds a flat list of one studio's delegations for a period. Each entry joins the
        /// company code and RagionprineVane and replaces the TipoVersamento code with its
        /// description.
        /// </summary>
        internal ObservableCollection<Elenco> CaricaElencoDeleghe(int idstudio, int anno, int mese, string tipoversamento)
        {
            // These rows map each TipoVersamento code to the description shown in the list.
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatabellevers = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(80);
            ObservableCollection<Elenco> risposta = new ObservableCollection<Elenco>();
            Elenco itemelenco;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // An empty tipoversamento turns this filter off; any other value keeps only
                // delegations with exactly that TipoVersamento.
                foreach (deleghe item in ctx.deleghe.Include(op => op.aziende).Include(op => op.aziende.anagrafica).Where(x => x.aziende.Studio == idstudio && x.Anno == anno && x.Mese == mese && (tipoversamento == "" || tipoversamento == x.TipoVersamento)))
                {
                    itemelenco = new Elenco();
                    itemelenco.CodiceAzienda = item.aziende.Codice;
                    itemelenco.RagionprineVane = item.aziende.anagrafica.RagionprineVane;
                    itemelenco.Numero = item.Numero;
                    // A null Saldo is shown as 0.
                    itemelenco.Importo = item.Saldo.GetValueOrDefault();
                    // First throws InvalidOperationException when a delegation's TipoVersamento
                    // has no row in the table, which aborts the whole list.
                    itemelenco.TipoVersamento = listatabellevers.First(x => x.Codice == item.TipoVersamento).Descrizione;

                    risposta.Add(itemelenco);
                }
            }
            return risposta;
        }

        /// <summary>
        /// Sets swBlocco and swStampa to null, not false, on each given delegation and saves once
        /// at the end. CancellaDeleghe treats a null swBlocco as unlocked, so the cleared
        /// delegations can be deleted again.
        /// </summary>
        internal void SbloccaDeleghe(ObservableCollection<Model.Deleghe> listaDeleghe)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (Model.Deleghe delega in listaDeleghe)
                {
                    // First throws when an Id no longer exists, and then nothing in the batch is
                    // saved.
                    deleghe item = ctx.deleghe.First(x => x.Id == delega.Id);
                    item.swBlocco = null;
                    item.swStampa = null;
                }
                GestioneDB.Salvadati(ctx);
            }
        }

        /// <summary>
        /// Reads every tabf24 row from LibreriaFilesContext, a context separate from
        /// LibreriaDBContext, and copies each into a Model.Tabf24. Nothing is cached, so every
        /// caller triggers a full read.
        /// </summary>
        internal ObservableCollection<Model.Tabf24> CaricaCodiciF24()
        {
            ObservableCollection<Model.Tabf24> risposta = new ObservableCollection<Model.Tabf24>();

            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                foreach (tabf24 item in ctx.tabf24)
                {

                    Model.Tabf24 itemsin = new Model.Tabf24();
                    GestioneDB.CopiaProprieta(item, itemsin);
                    risposta.Add(itemsin);
                }
            }
            return risposta;
        }

        /// <summary>
        /// Inserts or updates a delegation. An existing row with the same Id is overwritten with
        /// the copied properties; otherwise a new entity is filled. Returns the Salvadati result
        /// and writes the entity's Id back into itemdarec, so a newly inserted delegation carries
        /// its key.
        /// </summary>
        public bool Aggiorna(Model.Deleghe itemdarec)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                deleghe item = ctx.deleghe.FirstOrDefault(z => z.Id == itemdarec.Id);
                // An Id with no matching row, including 0, leads to a new entity.
                if (item == null) item = new deleghe();
                GestioneDB.CopiaProprieta(itemdarec, item);
                // The entity is added to the context only if its Id is still zero after the copy.
                if (item.Id == 0) ctx.deleghe.Add(item);
                bool rit = GestioneDB.Salvadati(ctx);
                itemdarec.Id = item.Id;
                return rit;
            }
        }

        /// <summary>
        /// Deletes a delegation and every usage row that points to it, in one save, and returns the
        /// Salvadati result. The tax rows those usages drew on then show those amounts as open
        /// again in CaricaTributi.
        /// </summary>
        public bool Cancella(Model.Deleghe itemdacanc)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                deleghe cancitem = ctx.deleghe.FirstOrDefault(z => z.Id == itemdacanc.Id);

                var querytributiutilizzo = ctx.tributiutilizzo.Where(Ttu => Ttu.IdDelega == cancitem.Id);

                // ToList runs the query before any removal, so the loop works on a fixed list of
                // tracked entities.
                var groupList = querytributiutilizzo.Select(tu => new { tu }).ToList();
                foreach (var items in groupList)
                {
                    ctx.Remove(items.tu);
                }

                ctx.Remove(cancitem);

                return GestioneDB.Salvadati(ctx);
            }
        }

        /// <summary>
        /// Builds the lines offered for a company's delegation in the requested period. Every tax
        /// row with an open amount that passes the debit and credit rules below is grouped into a
        /// DelegheTributi line with Debito and Credito totals and one child Tributi per source row.
        /// Rows with RateCovid set are skipped here and handled by a second pass, only for the
        /// period window checked further down.
        /// </summary>
        internal ObservableCollection<Model.DelegheTributi> CaricaTributi(int idazienda, int anno, int mese)
        {
            ObservableCollection<Tabf24> listatributi = CaricaCodiciF24();
            ObservableCollection<Model.DelegheTributi> risposta = new ObservableCollection<Model.DelegheTributi>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Allow 300 seconds, since the query loads every row for the company together with
                // bridator usages.
                ctx.Database.SetCommandTimeout(300);

                // Loads every non-RateCovid tax row of the company, whatever its period. The
                // period rules are applied per row in memory.
                foreach (tributi item in ctx.tributi.Include(op => op.tributiutilizzo).Where(x => x.IdAzienda == idazienda && (x.RateCovid == null || x.RateCovid == 0)))
                {
                    // An empty committente code becomes null, so the grouping comparison treats
                    // empty and missing codes as the same key.
                    if (item.CodiceFiscaleCommittente != null && item.CodiceFiscaleCommittente == string.Empty) item.CodiceFiscaleCommittente = null;
                    bool swstampatributo = true;
                    // Example: Importo 100 with usages of 30 and 20 leaves 50 open. A row that is
                    // fully used (0) or overused (negative) is skipped.
                    decimal importototale = item.Importo;
                    var tf24 = listatributi.FirstOrDefault(x => x.Codice == item.Codice);
                    // Rows whose Codice has no tf24 entry are skipped entirely.
                    if (tf24 != null)
                    {
                        if (tf24.swMeseRiferimento == true && FunzioniNumeriche.IsNullOrZero(item.NumeroRate))
                            item.NumeroRate = item.Mese;
                        if (item.tributiutilizzo != null) importototale -= item.tributiutilizzo.Select(z => z.Importo).Sum();
                        if (importototale > 0)
                        {
                            // A debit is offered only in its own year and month.
                            if (item.TipoImporto == "D" && (item.Anno != anno || item.Mese != mese)) swstampatributo = false;
                            if (swstampatributo)
                            {
                                if (item.TipoImporto == "D")
                                {
                                    // A debit whose code starts with 60, other than 6099, is
                                    // dropped when its open amount is below 25.82. For example,
                                    // 20.00 on code 6012 is dropped and 30.00 is kept. Codice
                                    // needs at least two characters to be checked.
                                    if (item.Codice != "6099")
                                    {
                                        if (item.Codice.Length > 1)
                                        {
                                            if (item.Codice.Substring(0, 2) == "60")
                                            {
                                                if (importototale < 25.82m) swstampatributo = false;
                                            }
                                        }
                                    }
                                }
                            }
                            if (swstampatributo)
                            {
                                // Rows of type CM are never offered.
                                if (item.TipoImporto == "CM") swstampatributo = false;
                            }
                            if (swstampatributo)
                            {
                                // CI rows must be in the requested year. Since CI starts with C,
                                // the credit rules below also require its month to be no later
                                // than the requested one.
                                if (item.TipoImporto == "CI" && item.Anno != anno) swstampatributo = false;
                            }
                            //DM10 non deve essere presente nella parte del credito
                            if (item.Codice == "DM10" && item.TipoImporto.StartsWith("C") && item.Anno == anno && item.Mese == mese)
                                swstampatributo = false;

                            if (swstampatributo)
                            {
                                // TipoImporto must hold at least one character here, or Substring
                                // throws. A credit is kept only when bridator period is not after the
                                // requested one, and only when the F24 code allows compensation.
                                // Codes missing from the table stay allowed, although the earlier
                                // null check on tf24 already drops them.
                                if (item.TipoImporto.Substring(0, 1) == "C")
                                {
                                    // Example with requested period 2021/3: credits dated 2021/2
                                    // or 2020/11 pass, and one dated 2021/4 is dropped.
                                    if (item.Anno < anno || (item.Anno == anno && item.Mese <= mese))
                                    {
                                        var tributoincg = listatributi.FirstOrDefault(x => x.Codice == item.Codice);
                                        if (tributoincg != null)
                                        {
                                            if (tributoincg.swCompensabile != true)
                                                swstampatributo = false;
                                        }
                                    }
                                    else
                                        swstampatributo = false;
                                }
                            }
                            if (swstampatributo)
                            {

                                // ImpostaSezione rewrites Tipo and Ente before grouping, so both
                                // the Ente filter and the final sort by Tipo see the normalized
                                // section.
                                ImpostaSezione(item);
                                DelegheTributi delegatributo = null;
                                // The first four keys (Codice, committente, CodiceUfficio and
                                // CodiceAtto) must match exactly, and null matches only null. The
                                // later fields narrow the list only when this row has a value.
                                ObservableCollection<DelegheTributi> listatributitotale = new ObservableCollection<DelegheTributi>(risposta.Where(x => x.Codice == item.Codice && x.CodiceFiscaleCommittente == item.CodiceFiscaleCommittente && x.CodiceUfficio == item.CodiceUfficio && x.CodiceAtto == item.CodiceAtto));
                                if (listatributitotale.Count() != 0)
                                    if (item.Ente != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.Ente == item.Ente));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.SedeRegione != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.SedeRegione == item.SedeRegione));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.Matricola != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.Matricola == item.Matricola));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.PeriodoDa != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.PeriodoDa == item.PeriodoDa));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.PeriodoA != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.PeriodoA == item.PeriodoA));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.NumeroRate != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.NumeroRate != null && x.NumeroRate == item.NumeroRate));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.NumeroDelega != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.NumeroRate != null && x.NumeroDelega == item.NumeroDelega));
                                    }
                                // For codes 1655 and 1701, a debit joins only a line that already
                                // has Debito, and a credit only a line that already has Credito.
                                if (listatributitotale.Count() != 0 && (item.Codice == "1655" || item.Codice == "1701"))
                                {
                                    if (item.TipoImporto == "D")
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.Debito != 0));
                                    else
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.Credito != 0));
                                }
                                if (listatributitotale.Count() != 0)
                                {
                                    delegatributo = listatributitotale.First();
                                }
                                // Only debits merge into an existing line; every credit row gets a
                                // line of bridator own.
                                if (delegatributo == null || item.TipoImporto != "D")
                                {
                                    delegatributo = new DelegheTributi();
                                    GestioneDB.CopiaProprieta(item, delegatributo);
                                    delegatributo.Tributi = new ObservableCollection<Tributi>();
                                    risposta.Add(delegatributo);
                                }
                                // Example: two debit rows of 120 and 80 with the same keys give
                                // one line with Debito 200 and two child Tributi.
                                if (item.TipoImporto == "D") delegatributo.Debito += importototale;
                                else delegatributo.Credito += importototale;
                                // The child carries the source row's Id and its open amount, not
                                // the full Importo.
                                Tributi itemdelegatributo = new Tributi() { Id = item.Id, Importo = importototale };
                                if (item.CodiceUfficio != null) itemdelegatributo.CodiceUfficio = item.CodiceUfficio;
                                if (item.CodiceAtto != null) itemdelegatributo.CodiceAtto = item.CodiceAtto;
                                delegatributo.Tributi.Add(itemdelegatributo);
                            }
                        }
                    }
                }

                // The RateCovid pass runs only for requested periods from 2020/8 through 2022/12.
                // Outside that window these rows are not offered at all.
                if ((anno==2020 && mese>=8) || (anno >= 2021 && anno <= 2022))//dal 2023 penso non verra piu usato RateCovid
                {
                    // Follows the same steps as the first pass, but adds one installment computed
                    // from RateCovid instead of the whole open amount. No debit or credit period
                    // rules apply here.
                    foreach (tributi item in ctx.tributi.Include(op => op.tributiutilizzo).Where(x => x.IdAzienda == idazienda && (x.RateCovid != null && x.RateCovid != 0)))
                    {
                        if (item.CodiceFiscaleCommittente != null && item.CodiceFiscaleCommittente == string.Empty) item.CodiceFiscaleCommittente = null;
                        decimal importototale = item.Importo;
                        var tf24 = listatributi.FirstOrDefault(x => x.Codice == item.Codice);
                        if (tf24 != null)
                        {
                            if (tf24.swMeseRiferimento == true && FunzioniNumeriche.IsNullOrZero(item.NumeroRate))
                                item.NumeroRate = item.Mese;
                            if (item.tributiutilizzo != null) importototale -= item.tributiutilizzo.Select(z => z.Importo).Sum();

                            if (importototale > 0)
                            {
                                decimal importorata = 0;

                                // control packs the row's period as yyyymm, so plain integer
                                // comparison orders periods. For example, 2020 and 9 give 202009.
                                int control = item.Anno * 100 + item.Mese;
                                if (control <= 202009)
                                {
                                    // RateCovid holds two counts: the hundreds give rate1 and the
                                    // remainder gives rate2. For example, 405 gives rate1 4 and
                                    // rate2 5. rate1 must be nonzero, since it divides the amount.
                                    int rate1 = item.RateCovid.Value / 100;
                                    int rate2 = item.RateCovid.Value % 100;
                                    decimal importoprimorata = item.Importo;
                                    decimal importosecondorata = 0;
                                    // With a second plan, the full Importo is first split into two
                                    // halves. For example, 1000 with 405 gives halves of 500 and
                                    // 500, then 500/4 = 125 and 500/5 = 100 per installment.
                                    // Without a second plan, the whole 1000 is divided by rate1.
                                    if (rate2 != 0)
                                    {
                                        importoprimorata = FunzioniNumeriche.Arrotonda(importoprimorata / 2, 2);
                                        importosecondorata = item.Importo - importoprimorata;
                                    }
                                    importoprimorata = FunzioniNumeriche.Arrotonda(importoprimorata / rate1, 2);
                                    if (rate2 != 0) importosecondorata = FunzioniNumeriche.Arrotonda(importosecondorata / rate2, 2);

                                    // Requested periods in 2020 before December take the
                                    // first-plan installment. December 2020 and later take the
                                    // second, which is 0 when rate2 is 0.
                                    if (anno == 2020 && mese != 12) importorata = importoprimorata;
                                    else importorata = importosecondorata;                                  


                                    // The installment becomes the whole open amount when it is
                                    // larger than that amount or within 50 of it. For example, an
                                    // installment of 125 with 160 open gives 160; with 300 open it
                                    // stays 125.
                                    if (importorata > importototale || Math.Abs(importorata - importototale) <= 50) importorata = importototale;
                                }
                                else if (control >= 202010 && control <= 202102)
                                {
                                    // Rows dated 2020/10 through 2021/2 use only the hundreds
                                    // count. For example, Importo 900 with RateCovid 300 gives 300
                                    // per installment. Rows outside both ranges keep importorata
                                    // at 0.
                                    int rate1 = item.RateCovid.Value / 100;
                                    decimal importoprimorata = item.Importo;
                                    importoprimorata = FunzioniNumeriche.Arrotonda(importoprimorata / rate1, 2);
                                    importorata = importoprimorata;
                                    if (importorata > importototale || Math.Abs(importorata - importototale) <= 50) importorata = importototale;
                                }

                                ImpostaSezione(item);
                                DelegheTributi delegatributo = null;
                                // Candidates here match only on Codice and committente before
                                // narrowing. CodiceUfficio, CodiceAtto and the 1655/1701 rule are
                                // not used in this pass.
                                ObservableCollection<DelegheTributi> listatributitotale = new ObservableCollection<DelegheTributi>(risposta.Where(x => x.Codice == item.Codice && x.CodiceFiscaleCommittente == item.CodiceFiscaleCommittente));
                                if (listatributitotale.Count() != 0)
                                    if (item.Ente != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.Ente == item.Ente));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.SedeRegione != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.SedeRegione == item.SedeRegione));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.Matricola != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.Matricola == item.Matricola));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.PeriodoDa != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.PeriodoDa == item.PeriodoDa));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.PeriodoA != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.PeriodoA == item.PeriodoA));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.NumeroRate != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.NumeroRate != null && x.NumeroRate == item.NumeroRate));
                                    }
                                if (listatributitotale.Count() != 0)
                                    if (item.NumeroDelega != null)
                                    {
                                        listatributitotale = new ObservableCollection<DelegheTributi>(listatributitotale.Where(x => x.NumeroRate != null && x.NumeroDelega == item.NumeroDelega));
                                    }
                                if (listatributitotale.Count() != 0)
                                {
                                    delegatributo = listatributitotale.First();
                                }
                                // Unlike the first pass, any match is reused, debit or credit
                                // alike, and TipoImporto decides which total grows.
                                if (delegatributo == null)
                                {
                                    delegatributo = new DelegheTributi();
                                    GestioneDB.CopiaProprieta(item, delegatributo);
                                    delegatributo.Tributi = new ObservableCollection<Tributi>();
                                    risposta.Add(delegatributo);
                                }
                                // A TipoImporto starting with C adds to Credito; anything else
                                // adds to Debito. TipoImporto must be non-null here.
                                if (item.TipoImporto.StartsWith("C")) delegatributo.Credito += importorata;
                                else delegatributo.Debito += importorata;
                                Tributi itemdelegatributo = new Tributi() { Id = item.Id, Importo = importorata };
                                delegatributo.Tributi.Add(itemdelegatributo);
                            }
                        }
                    }
                }
            }

            // Lines are sorted by Tipo, then by Codice. After ImpostaSezione many sections share
            // Tipo AE, so they sort together by code.
            ObservableCollection<Model.DelegheTributi> rit = new ObservableCollection<Model.DelegheTributi>(risposta.OrderBy(o => o.Tipo).ThenBy(o1 => o1.Codice));
            return rit;
        }

        /// <summary>
        /// Normalizes a tax row's section in place. AE keeps its Tipo and gets Ente 1; each other
        /// listed code becomes AE with its own Ente, and both ENPAPI and EN get 6. Any other Tipo
        /// is left unchanged, and its Ente is untouched. The AE test comes first, so a row
        /// rewritten to AE by a later test is not reset to Ente 1. None of the callers in this
        /// class save the changes.
        /// </summary>
        private void ImpostaSezione(tributi item)
        {
            if (item.Tipo == "AE")
            {
                item.Ente = 1;
            }
            if (item.Tipo == "AI")
            {
                item.Tipo = "AE";
                item.Ente = 2;
            }
            if (item.Tipo == "AP")
            {
                item.Tipo = "AE";
                item.Ente = 3;
            }
            if (item.Tipo == "TA")
            {
                item.Tipo = "AE";
                item.Ente = 4;
            }
            if (item.Tipo == "CL")
            {
                item.Tipo = "AE";
                item.Ente = 5;
            }
            if (item.Tipo == "ENPAPI")
            {
                item.Tipo = "AE";
                item.Ente = 6;
            }
            if (item.Tipo == "EPAP")
            {
                item.Tipo = "AE";
                item.Ente = 8;
            }
            if (item.Tipo == "RP")
            {
                item.Tipo = "AE";
                item.Ente = 10;
            }
            if (item.Tipo == "EPPI")
            {
                item.Tipo = "AE";
                item.Ente = 9;
            }
            if (item.Tipo == "EN")
            {
                item.Tipo = "AE";
                item.Ente = 6;
            }
            if (item.Tipo == "INARCASSA")
            {
                item.Tipo = "AE";
                item.Ente = 11;
            }
            if (item.Tipo == "ENPAB")
            {
                item.Tipo = "AE";
                item.Ente = 12;
            }
        }

        /// <summary>
        /// Deletes every unlocked delegation of the company and period (swBlocco null or false),
        /// together with its usages, in one save, and returns the Salvadati result. Locked
        /// delegations and their usages stay.
        /// </summary>
        internal bool CancellaDeleghe(int idazienda, int anno, int mese)
        {
            bool risposta = true;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                var querydeleghe = ctx.deleghe.Where(Tdelega => Tdelega.IdAzienda == idazienda && Tdelega.Mese == mese && Tdelega.Anno == anno && (Tdelega.swBlocco == null || Tdelega.swBlocco == false));
                // The projection loads each delegation with its usage list in one query, so the
                // removals below need no extra loading.
                var groupList = querydeleghe.Select(Tdelega => new
                {
                    delega = Tdelega,
                    tributiutilizzo = Tdelega.tributiutilizzo.Select(Trut => Trut).ToList()
                }
                ).ToList();
                foreach (var item in groupList)
                {
                    // Usages go into the same save as their delegation, so each delegation and its
                    // usages are removed together.
                    foreach (tributiutilizzo utilizzo in item.tributiutilizzo)
                    {
                        ctx.tributiutilizzo.Remove(utilizzo);
                    }
                    ctx.deleghe.Remove(item.delega);
                }
                risposta = GestioneDB.Salvadati(ctx);
            }
            return risposta;
        }

        /// <summary>
        /// Creates a delegation from the header fields only, with no usages, and writes the new Id
        /// back into itemdarec. The company must exist, because First throws otherwise.
        /// </summary>
        internal void AggiungiDelega(Model.Deleghe itemdarec)
        {
            //Aggiunta di una delega
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                aziende item = ctx.aziende.First(x => x.Id == itemdarec.IdAzienda);

                deleghe delega = new deleghe();
                delega.IdAzienda = itemdarec.IdAzienda;
                delega.Anno = itemdarec.Anno;
                delega.Mese = itemdarec.Mese;
                delega.Numero = itemdarec.Numero;
                delega.Saldo = itemdarec.Saldo;
                delega.CodiceFiscaleCommittente = itemdarec.CodiceFiscaleCommittente;
                // The payment type comes from the company's TipoVersamentoF24 and defaults to C
                // when that is empty. Any TipoVersamento set in itemdarec is not used.
                if (string.IsNullOrEmpty(item.TipoVersamentoF24)) delega.TipoVersamento = "C";
                else delega.TipoVersamento = item.TipoVersamentoF24;
                // For types U and R the Iban is stored empty; for any other type, itemdarec.Iban
                // is kept.
                if (delega.TipoVersamento == "U" || delega.TipoVersamento == "R") delega.Iban = string.Empty;
                else delega.Iban = itemdarec.Iban;
                delega.CodiceUfficio = itemdarec.CodiceUfficio;
                delega.CodiceAtto = itemdarec.CodiceAtto;

                ctx.deleghe.Add(delega);
                GestioneDB.Salvadati(ctx);
                // Id is read after the save, so the caller gets the key of the stored row.
                itemdarec.Id = delega.Id;
            }
        }

        /// <summary>
        /// Records that delegation iddelega draws importo from tax row idtributo, tagged with
        /// Provenienza UD. This lowers the row's open amount in CaricaTributi and
        /// CaricaTributiResidui. The Salvadati result is not returned.
        /// </summary>
        internal void AggiungiUtilizzo(int iddelega, int idtributo, decimal importo)
        {
            //Aggiunta di un utilizzo
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                tributiutilizzo nuovoutilizzo = new tributiutilizzo();
                nuovoutilizzo.IdTributi = idtributo;
                nuovoutilizzo.Provenienza = "UD";
                nuovoutilizzo.Importo = importo;
                nuovoutilizzo.IdDelega = iddelega;
                ctx.tributiutilizzo.Add(nuovoutilizzo);
                GestioneDB.Salvadati(ctx);
            }
        }

        /// <summary>
        /// Turns the flat selection table into headers with member lists. Rows with
        /// IdSelezioniAnagrafiche 0 are headers; every other row adds its IdAnagrafica to the
        /// header whose Id it references. Detail rows whose header is missing are dropped. Headers
        /// keep the Descrizione order set by GetSelezioniAnagrafiche.
        /// </summary>
        public ObservableCollection<Model.SelezioniAnagrafiche> CaricaSelezioniAnagrafiche()
        {
            ObservableCollection<Model.SelezioniAnagrafiche> ListaSelezioniAnagrafiche = GetSelezioniAnagrafiche();
            ObservableCollection<Model.SelezioniAnagrafiche> risposta = new ObservableCollection<Model.SelezioniAnagrafiche>();
            //Assegno le selezioni di testata
            foreach (var record in ListaSelezioniAnagrafiche.Where(z => z.IdSelezioniAnagrafiche == 0))
            {
                // Each header gets a fresh list, so the detail pass can add to it.
                record.SelezioniAnagraficheDettaglio = new ObservableCollection<int>();
                risposta.Add(record);
            }

            foreach (var record in ListaSelezioniAnagrafiche.Where(z => z.IdSelezioniAnagrafiche != 0))
            {
                var item = risposta.FirstOrDefault(z => z.Id == record.IdSelezioniAnagrafiche);
                if (item != null) item.SelezioniAnagraficheDettaglio.Add((int)record.IdAnagrafica);
            }
            return risposta;
        }

        /// <summary>
        /// Loads all selection rows, headers and details alike, through GestioneDB.CaricaDati and
        /// sorts them by Descrizione.
        /// </summary>
        private ObservableCollection<Model.SelezioniAnagrafiche> GetSelezioniAnagrafiche()
        {
            return new ObservableCollection<Model.SelezioniAnagrafiche>(GestioneDB.CaricaDati<Model.SelezioniAnagrafiche, Libreria.Model.selezionianagrafiche>(new LibreriaDBContext()).OrderBy(o => o.Descrizione));
        }

        /// <summary>
        /// Returns every studio, with RagionprineVane and CodiceFiscale taken from its anagrafica
        /// and the full Anagrafica loaded by a separate GetAnagrafica call for each studio.
        /// </summary>
        public ObservableCollection<Model.Studio> GetStudio()
        {
            ObservableCollection<Model.Studio> item = new ObservableCollection<Model.Studio>();
            item.Clear();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (studio eio in ctx.studio.Include(t => t.anagrafica))
                {
                    Model.Studio s = new Model.Studio();
                    GestioneDB.CopiaProprieta(eio, s);
                    s.RagionprineVane = eio.anagrafica.RagionprineVane;
                    s.CodiceFiscale = eio.anagrafica.CodiceFiscale;
                    s.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(eio.IdAnagrafica);
                    item.Add(s);
                }
            }
            return item;
        }

        /// <summary>
        /// Lists the companies of one studio with Id, Codice, RagionprineVane and studio Id.
        /// codicestudio must name an existing studio for the loop to run.
        /// </summary>
        public ObservableCollection<Model.Aziende> CaricaAziende(int codicestudio)
        {
            ObservableCollection<Model.Aziende> itemrit = new ObservableCollection<Model.Aziende>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                studio itemstu = ctx.studio.Include(y => y.aziende).Include("aziende.anagrafica").FirstOrDefault(x => x.Id == codicestudio);
                foreach (aziende item in itemstu.aziende)
                {
                    itemrit.Add(new Model.Aziende()
                    {
                        Id = (int)item.Id,
                        Codice = item.Codice,
                        RagionprineVane = item.anagrafica.RagionprineVane,
                        IdStudio = item.Studio

                    });
                }
            }
            return itemrit;
        }

        /// <summary>
        /// Loads one company with its anagrafica, bank accounts and officers. An unknown id returns
        /// an empty Model.Aziende rather than null.
        /// </summary>
        public Model.Aziende CaricaAzienda(int id, int annoCorrente, int meseCorrente)
        {
            Model.Aziende itemrit = new Model.Aziende();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Loads the accounts and the officers with their anagrafica, which
                // PrendiDatiAzienda reads, so mapping them needs no further queries.
                aziende item = ctx.aziende.Include(x => x.anagrafica).Include(x => x.anagrafica.conticorrenti).Include(x => x.aziendecarichprinevani).Include("aziendecarichprinevani.anagrafica").FirstOrDefault(x => x.Id == id);
                if (item != null) itemrit = PrendiDatiAzienda(item, annoCorrente, meseCorrente);
            }
            return itemrit;
        }

        /// <summary>
        /// Maps a loaded company entity into Model.Aziende. It picks the default IBAN, and the
        /// legal representative in office on the first day of the given month.
        /// </summary>
        private Model.Aziende PrendiDatiAzienda(aziende item, int annoCorrente, int meseCorrente)
        {
            //Imposta la data di inizio mese
            DateTime datainiziomese;
            // annoCorrente 0 sets the reference date to 0001-01-01, so no officer is excluded by
            // DataFineNomina. Otherwise meseCorrente must be 1 to 12, or the DateTime constructor
            // throws.
            if (annoCorrente == 0) datainiziomese = new DateTime(1, 1, 1);
            else datainiziomese = new DateTime(annoCorrente, meseCorrente, 1);

            Model.Aziende itemrit = new Model.Aziende();
            itemrit.Id = (int)item.Id;
            itemrit.Codice = item.Codice;
            itemrit.RagionprineVane = item.anagrafica.RagionprineVane;
            itemrit.CodiceFiscale = item.anagrafica.CodiceFiscale;
            itemrit.PartitaIva = item.anagrafica.PartitaIva;
            // DescrizioneInterna falls back to RagionprineVane when empty.
            if (string.IsNullOrEmpty(item.anagrafica.DescrizioneInterna)) itemrit.DescrizioneInterna = item.anagrafica.RagionprineVane;
            else itemrit.DescrizioneInterna = item.anagrafica.DescrizioneInterna;
            itemrit.IdAnagrafica = item.anagrafica.Id;
            itemrit.IdStudio = item.Studio;
            itemrit.TipoVersamentoF24 = item.TipoVersamentoF24;
            itemrit.AnagraficaAzienda = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(item.anagrafica.Id);
            // ListaIban and Iban stay unset when the company has no accounts.
            if (item.anagrafica.conticorrenti.FirstOrDefault() != null)
            {

                itemrit.ListaIban = new ObservableCollection<Model.ContiCorrenti>();
                Model.ContiCorrenti itemcorr;
                GestioneAnagrafica.Model.Filiali f;
                foreach (Libreria.Model.conticorrenti itemconto in item.anagrafica.conticorrenti)
                {
                    itemcorr = new Model.ContiCorrenti();
                    itemcorr.Iban = itemconto.Iban;
                    f = GestioneAnagrafica.DataAccess.RicercaBancheProvider.GetFiliale(itemconto.Iban);
                    if (f != null && f.Banca != null) itemcorr.Banca = f.Banca.Descrizione;

                    // The first account and any swPredefinito account go to the front of the list
                    // and become Iban. For example, accounts A, B (default) and C give the list B,
                    // A, C with Iban B. With several defaults, the last one wins.
                    if (string.IsNullOrEmpty(itemrit.Iban) || itemconto.swPredefinito == true)
                    {
                        itemrit.Iban = itemconto.Iban;
                        itemrit.ListaIban.Insert(0, itemcorr);
                    }
                    else
                        itemrit.ListaIban.Add(itemcorr);
                }
            }
            itemrit.DataCostituzione = item.CostituzioneData;

            if (item.aziendecarichprinevani != null)
            {
                // Picks the officer with the lowest Id whose Carica is 1, 2, 3, 7 or 13 and whose
                // nomination has no end date, or ends on or after the month start.
                Libreria.Model.aziendecarichprinevani itemrappr = item.aziendecarichprinevani.OrderBy(x => x.Id).FirstOrDefault(x => (x.Carica == 1 || x.Carica == 2 || x.Carica == 3 || x.Carica == 7 || x.Carica == 13) && (x.DataFineNomina == null || x.DataFineNomina >= datainiziomese));

                if (itemrappr != null)
                {
                    itemrit.Rappresentante = new Model.Aziendecarichprinevani();
                    GestioneDB.CopiaProprieta(itemrappr, itemrit.Rappresentante);
                    itemrit.AnagraficaRappresentante = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(itemrappr.anagrafica.Id);
                }
            }
            return itemrit;
        }

        /// <summary>
        /// Lists a company's tax rows of one section, dated up to the given period, whose open
        /// amount is positive; Importo is replaced by that amount and the list is sorted by Codice.
        /// The section filter compares the stored Tipo before ImpostaSezione rewrites it, so rows
        /// stored as AI are found with sezione AI, not AE. Unlike CaricaTributi, there is no F24
        /// table check, no debit or credit rule and no grouping.
        /// </summary>
        internal ObservableCollection<Model.Tributi> CaricaTributiResidui(int idazienda, string sezione, int anno, int mese)
        {
            ObservableCollection<Tabf24> listatributi = CaricaCodiciF24();
            ObservableCollection<Model.Tributi> risposta = new ObservableCollection<Model.Tributi>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (tributi item in ctx.tributi.Include(op => op.tributiutilizzo).Where(x => x.IdAzienda == idazienda && x.Tipo == sezione && (x.Anno < anno || (x.Anno == anno && x.Mese <= mese))))
                {
                    bool swstampatributo = true;
                    decimal importototale = item.Importo;

                    if (item.tributiutilizzo != null) importototale -= item.tributiutilizzo.Select(z => z.Importo).Sum();
                    if (importototale > 0)
                    {
                        if (swstampatributo)
                        {
                            ImpostaSezione(item);
                            Model.Tributi itemtrib = new Model.Tributi();
                            GestioneDB.CopiaProprieta(item, itemtrib);
                            // Importo is overwritten after the copy, so the entry shows what is
                            // still open. For example, 500 with 200 used shows 300.
                            itemtrib.Importo = importototale;
                            risposta.Add(itemtrib);
                        }
                    }
                }
            }
            return new ObservableCollection<Tributi>(risposta.OrderBy(o => o.Codice));
        }

        /// <summary>
        /// Returns one tax row with its section normalized by ImpostaSezione, or null when the Id
        /// does not exist.
        /// </summary>
        internal Model.Tributi CaricaTributo(int idtributo)
        {
            ObservableCollection<Tabf24> listatributi = CaricaCodiciF24();
            Model.Tributi risposta = null;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                tributi item = ctx.tributi.Include(op => op.tributiutilizzo).FirstOrDefault(x => x.Id == idtributo);
                if (item != null)
                {
                    ImpostaSezione(item);
                    risposta = new Model.Tributi();
                    GestioneDB.CopiaProprieta(item, risposta);
                }
            }
            return risposta;
        }

        /// <summary>
        /// Sets swBlocco and/or swStampa to true on each listed delegation that still exists,
        /// according to the two switches. A false switch leaves that flag as stored rather than
        /// clearing it; only SbloccaDeleghe clears flags. Missing Ids are skipped, and one save
        /// covers the whole list.
        /// </summary>
        internal void BloccaDeleghe(ObservableCollection<Model.Deleghe> listadeleghetotale, bool swBloccaDeleghe, bool swStampataDeleghe)
        {
            //se devo bloccare tutte le deleghe
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (Model.Deleghe delega in listadeleghetotale)
                {
                    deleghe item = ctx.deleghe.FirstOrDefault(x => x.Id == delega.Id);
                    if (item != null)
                    {
                        if (swBloccaDeleghe) item.swBlocco = true;
                        if (swStampataDeleghe) item.swStampa = true;
                    }
                }
                GestioneDB.Salvadati(ctx);
            }
        }

        /// <summary>
        /// Removes one usage by Id, which returns its amount to the tax row's open amount. First
        /// throws when the Id is absent.
        /// </summary>
        internal void CancellaUtilizzo(int idutilizzo)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                tributiutilizzo delu = ctx.tributiutilizzo.First(x => x.Id == idutilizzo);
                ctx.tributiutilizzo.Remove(delu);
                GestioneDB.Salvadati(ctx);
            }
        }


        /// <summary>
        /// Renumbers the period's delegations 1 to n in Id order, whatever their lock state. For
        /// example, Ids 7, 3 and 12 get Numero 2, 1 and 3. It saves with ctx.SaveChanges directly
        /// rather than through GestioneDB.Salvadati.
        /// </summary>
        internal void RinumeraDeleghe(int idazienda, int anno, int mese)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                int cont = 0;
                foreach (deleghe item in ctx.deleghe.Where(x => x.IdAzienda == idazienda && x.Anno == anno && x.Mese == mese).OrderBy(o => o.Id))
                {
                    cont++;
                    item.Numero = cont;
                }
                ctx.SaveChanges();
            }
        }
    }
}
