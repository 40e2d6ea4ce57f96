/*
 * Loads one company's yearly insurance-position data from LibreriaDBContext into three observable
 * lists and a yearly-settings object, then lets callers read them, save or delete per-position
 * calculations, write the following year's tributi payment rows, and move payslips between
 * positions. CaricaDatiAzienda must run before the Get methods and before CaricaCedoliniCambio,
 * which reads listaposizionidipendenti; each load replaces those fields. Each write method opens
 * its own short-lived context and saves before returning, and it copies the caller's model objects
 * into fresh or loaded entities with CopiaProprieta rather than attaching them. AggiornaRiepilogo
 * and RicalcoloRate split a yearly amount into quarterly instalments the same way; RicalcoloRate
 * rewrites only the later instalments and returns a text report.
 */
using AutoliquidazioneInail.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Windows;
using inail10sm = AutoliquidazioneInail.Model.Inail10sm;

namespace AutoliquidazioneInail.DataAccess
{
    public partial class AutoliquidazioneInailProvider
    {
        /// <summary>
        /// Positions that have a tariff item and are open in the loaded year, each with its yearly
        /// rows and latest calculation; stays null until CaricaDatiAzienda has run once.
        /// </summary>
        private ObservableCollection<Aziendeinailposizioni> listaposizionidipendenti;
        /// <summary>
        /// Artisan records under positions that pass the same tariff-item and open-in-year test as
        /// listaposizionidipendenti, each carrying its position's formatted number and tariff item.
        /// </summary>
        private ObservableCollection<Aziendeinailartigiani> listaposizioniartigiani;
        /// <summary>
        /// Contribution records under positions that fail that test, so a position's children land
        /// either here or in listaposizioniartigiani, never in both.
        /// </summary>
        private ObservableCollection<Aziendeinailcontributi> listaposizionicontributi;

        /// <summary>
        /// Yearly settings for the loaded year, with some flags inherited from the previous year
        /// when unset; returned as-is by GetDatiAnnuali.
        /// </summary>
        private AziendeDatiAnnuali datiannuali;

        /// <summary>
        /// Rebuilds all four fields for one company and year in a single context: yearly flags
        /// first, then every position with its children in one split query, sorted in memory into
        /// the three lists. With swretribuzioni true, each position that has a calculation also
        /// gets its employee list from CalcoloRetribuzioni.
        /// </summary>
        internal void CaricaDatiAzienda(int idazienda, int anno, bool swretribuzioni)
        {
            // New instances are assigned instead of clearing the old ones, so collections that
            // callers got from an earlier load keep their old contents.
            listaposizionidipendenti = new ObservableCollection<Aziendeinailposizioni>();
            listaposizioniartigiani = new ObservableCollection<Aziendeinailartigiani>();
            listaposizionicontributi = new ObservableCollection<Aziendeinailcontributi>();

            // When the company has no yearly row for anno, this object keeps its default values.
            datiannuali = new AziendeDatiAnnuali();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // idazienda must exist: FirstOrDefault yields null for an unknown id, and the next
                // line then dereferences it.
                var vistaaziende = (from aziende in db.aziende
                                    where aziende.Id == idazienda
                                    select new
                                    {
                                        aziende,
                                        aziendedatiannuali = aziende.aziendedatiannuali
                                    }).FirstOrDefault();
                var itemdatiannuali = vistaaziende.aziendedatiannuali.FirstOrDefault(x => x.Anno == anno);

                if (itemdatiannuali != null)
                {
                    datiannuali.ImportoAnticipatoInail = itemdatiannuali.ImportoAnticipatoInail;
                    datiannuali.swRateazioneInail = itemdatiannuali.swRateazioneInail;
                    datiannuali.swRequisitiL2962006 = itemdatiannuali.swRequisitiL2962006;
                    datiannuali.swDelegaInailSeparata= itemdatiannuali.swDelegaInailSeparata;
                    datiannuali.swConfermaRateazioneInail = itemdatiannuali.swConfermaRateazioneInail;
                    datiannuali.swEsclusioneInail= itemdatiannuali.swEsclusioneInail;
                    // The previous year's row is consulted only when the current year's row
                    // exists, and it only fills gaps; values already set are never overwritten.
                    var itemdatiannualiprec = vistaaziende.aziendedatiannuali.FirstOrDefault(x => x.Anno == anno-1);
                    if (itemdatiannualiprec != null)
                    {
                        // Example: current swRateazioneInail null and previous true gives true
                        // here, and the next line may then set the confirmation.
                        if (datiannuali.swRateazioneInail == null && itemdatiannualiprec.swRateazioneInail != null) datiannuali.swRateazioneInail = itemdatiannualiprec.swRateazioneInail;
                        // Confirmation is set to true when the plan equals last year's and the
                        // stored confirmation is null or true; an explicit false is kept.
                        if (datiannuali.swRateazioneInail != null && datiannuali.swRateazioneInail == itemdatiannualiprec.swRateazioneInail && datiannuali.swConfermaRateazioneInail != false) datiannuali.swConfermaRateazioneInail = true;
                        // The separate-delegation flag is inherited the same way, only when the
                        // current value is null.
                        if (datiannuali.swDelegaInailSeparata == null && itemdatiannualiprec.swDelegaInailSeparata != null) datiannuali.swDelegaInailSeparata = itemdatiannualiprec.swDelegaInailSeparata;
                    }
                }

                // Loads every position of the company regardless of year, together with yearly
                // rows, calculations, artisans and contributions. AsSplitQuery issues one SQL
                // query per included collection instead of a single joined result that would
                // repeat each position once per child row. Year filtering happens later, in
                // memory.
                var vistaaziendeinailposizioni = (from aziendeinailposizioni in db.aziendeinailposizioni
                                                  where aziendeinailposizioni.IdAzienda == idazienda
                                                  select new
                                                  {
                                                      aziendeinailposizioni,
                                                      aziendeinailposizionianno = aziendeinailposizioni.aziendeinailposizionianno,
                                                      dati10sm = aziendeinailposizioni.inail10sm.Select(x => new
                                                      {
                                                          inail10sm = x,
                                                          inail10smretribuzioniesenti = x.inail10smretribuzioniesenti
                                                      }),
                                                      datiartigiani = aziendeinailposizioni.aziendeinailartigiani.Select(aziendeinailartigiani => new
                                                      {
                                                          aziendeinailartigiani = aziendeinailartigiani,
                                                          aziendeinailartigianianno = aziendeinailartigiani.aziendeinailartigianianno,
                                                          inail10smartigiani = aziendeinailartigiani.inail10smartigiani
                                                      }),
                                                      daticontributi = aziendeinailposizioni.aziendeinailcontributi.Select(aziendeinailcontributi => new
                                                      {
                                                          aziendeinailcontributi = aziendeinailcontributi,
                                                          inail10smcontributiassociativi = aziendeinailcontributi.inail10smcontributiassociativi
                                                      })
                                                  }).AsSplitQuery().ToList();

                // Keeps positions with a non-null, non-zero VoceTariffa and either no closing date
                // or one closing in anno or later. Example: anno 2024 drops a position closed in
                // 2023 but keeps one closed in 2024.
                var vistaposizioni = vistaaziendeinailposizioni.Where(x => !x.aziendeinailposizioni.VoceTariffa.IsNullOrZero() && (!x.aziendeinailposizioni.DataChiusura.HasValue || x.aziendeinailposizioni.DataChiusura.Value.Year >= anno)).ToList();
                foreach (var item in vistaposizioni)
                {
                    Aziendeinailposizioni itemposizione = new Aziendeinailposizioni();
                    // The model object is filled from the entity through CopiaProprieta, so the
                    // lists hold objects detached from the disposed context.
                    item.aziendeinailposizioni.CopiaProprieta(itemposizione);
                    itemposizione.DatiAnnuali = new ObservableCollection<Aziendeinailposizionianno>();
                    foreach (var annualefor in item.aziendeinailposizionianno)
                    {
                        Aziendeinailposizionianno campiordinamento = new Aziendeinailposizionianno();
                        annualefor.CopiaProprieta(campiordinamento);
                        itemposizione.DatiAnnuali.Add(campiordinamento);
                    }

                    // When several calculations exist for the year, the one with the highest Id is
                    // used.
                    var itemcalcolo = item.dati10sm.Select(x => x.inail10sm).Where(x => x.Anno == anno).OrderBy(x => x.Id).LastOrDefault();

                    // Duplicates only raise a message box; loading goes on with the highest-Id
                    // calculation chosen above.
                    var vistaduplicati = item.dati10sm.Where(x => x.inail10sm.Anno == anno).ToList();
                    if (vistaduplicati.Count()>1)
                    {
                        MessageBox.Show("ATTENZIONE! CALCOLI DUPLICATI!");
                    }
                    if (itemcalcolo != null)
                    {
                        itemposizione.Calcolo = new inail10sm();
                        itemcalcolo.CopiaProprieta(itemposizione.Calcolo);
                        itemposizione.Calcolo.ListaRetribuzioniEsenti = new ObservableCollection<Inail10smretribuzioniesenti>();
                        // Only entries of the chosen calculation that have exempt rows are
                        // visited, and from each only the first exempt row is copied.
                        foreach (var item10sm in item.dati10sm.Where(x => x.inail10sm.Id == itemcalcolo.Id && x.inail10smretribuzioniesenti.Count() > 0).Select(x=>x.inail10smretribuzioniesenti))
                        {
                            Inail10smretribuzioniesenti calcolo = new Inail10smretribuzioniesenti();
                            item10sm.FirstOrDefault().CopiaProprieta(calcolo);
                            itemposizione.Calcolo.ListaRetribuzioniEsenti.Add(calcolo);
                        }

                        if (swretribuzioni)
                        {
                            // Retributions are computed by position Id and year, and only their
                            // employee list is kept on the calculation.
                            var itemcontoeconomico10sm = CalcoloRetribuzioni(itemposizione.Id, anno);
                            itemposizione.Calcolo.ListaDipendenti = new ObservableCollection<Dipendente>(itemcontoeconomico10sm.ListaDipendenti);
                        }
                    }


                    // Every filtered position is listed, including one with no calculation for the
                    // year, whose Calcolo stays unset.
                    listaposizionidipendenti.Add(itemposizione);
                }
                // This pass runs over all loaded positions, not the filtered list, because
                // positions that fail the filter still provide contribution records.
                foreach (var item in vistaaziendeinailposizioni)
                {
                    string codice = string.Empty;
                    // The position number becomes an 8-digit code, e.g. 1234 becomes "00001234";
                    // null or 0 leaves the code empty.
                    if (item.aziendeinailposizioni.Numero!=null && item.aziendeinailposizioni.Numero != 0) codice=item.aziendeinailposizioni.Numero.Value.ToString("00000000");
                    // Same test as the filter above; positions that pass supply artisan records
                    // and the rest supply contribution records.
                    if (!item.aziendeinailposizioni.VoceTariffa.IsNullOrZero() && (!item.aziendeinailposizioni.DataChiusura.HasValue || item.aziendeinailposizioni.DataChiusura.Value.Year >= anno))
                    {
                        foreach (var itemcalcolo in item.datiartigiani)
                        {
                            Aziendeinailartigiani campiordinamento = new Aziendeinailartigiani();
                            itemcalcolo.aziendeinailartigiani.CopiaProprieta(campiordinamento);
                            // Position-level values are copied onto every artisan record so the
                            // list can be shown without its parent position.
                            campiordinamento.swRiduzioneArtigiani = item.aziendeinailposizioni.swRiduzioneArtigiani;
                            campiordinamento.swRiduzioneAutotrasporto=itemcalcolo.aziendeinailartigiani.swRiduzioneAutotrasporto;
                            campiordinamento.Pat = codice;
                            campiordinamento.VoceTariffa = item.aziendeinailposizioni.VoceTariffa;
                            // Only the first artisan calculation for the year is attached; a
                            // record without one keeps Calcolo unset.
                            var calcolo = itemcalcolo.inail10smartigiani.FirstOrDefault(x => x.Anno == anno);
                            if (calcolo != null)
                            {
                                campiordinamento.Calcolo = new Inail10smartigiani();
                                calcolo.CopiaProprieta(campiordinamento.Calcolo);
                            }
                            foreach (var aziendeinailartigianianno in itemcalcolo.aziendeinailartigianianno)
                            {
                                Aziendeinailartigianianno itemartigiani = new Aziendeinailartigianianno();
                                aziendeinailartigianianno.CopiaProprieta(itemartigiani);
                                campiordinamento.DatiAnnuali.Add(itemartigiani);
                            }
                            listaposizioniartigiani.Add(campiordinamento);
                        }
                    }
                    else
                    {
                        foreach (var itemcalcolo in item.daticontributi)
                        {
                            Aziendeinailcontributi itemordinamento = new Aziendeinailcontributi();
                            itemcalcolo.aziendeinailcontributi.CopiaProprieta(itemordinamento);
                            itemordinamento.Pat = codice;
                            // Only the first contribution calculation for the year is attached;
                            // otherwise Calcolo stays unset.
                            var calcolo = itemcalcolo.inail10smcontributiassociativi.FirstOrDefault(x => x.Anno == anno);
                            if (calcolo != null)
                            {
                                itemordinamento.Calcolo = new Inail10smcontributiassociativi();
                                calcolo.CopiaProprieta(itemordinamento.Calcolo);
                            }
                            listaposizionicontributi.Add(itemordinamento);
                        }

                    }
                }
            }
        }

        /// <summary>
        /// Returns the instance built by the last CaricaDatiAzienda, or null before any load.
        /// </summary>
        internal ObservableCollection<Aziendeinailposizioni> GetListaDipendenti()
        {
            return listaposizionidipendenti;
        }

        /// <summary>
        /// Returns the artisan list from the last load, or null before any load.
        /// </summary>
        internal ObservableCollection<Aziendeinailartigiani> GetListaArtigiani()
        {
            return listaposizioniartigiani;
        }

        /// <summary>
        /// Returns the contribution list from the last load, or null before any load.
        /// </summary>
        internal ObservableCollection<Aziendeinailcontributi> GetListaContributi()
        {
            return listaposizionicontributi;
        }

        /// <summary>
        /// Returns the yearly settings from the last load, or null before any load.
        /// </summary>
        internal AziendeDatiAnnuali GetDatiAnnuali()
        {
            return datiannuali;
        }

      
        #region dipendenti
        /// <summary>
        /// Inserts or updates one employee calculation. For an existing Id it removes the stored
        /// exempt rows, copies the model onto the entity and re-adds the model's exempt rows, so
        /// the stored rows end up equal to ListaRetribuzioniEsenti. Unlike the artisan and
        /// contribution versions, it doesn't write the new Id back to the model.
        /// </summary>
        internal void AggiornaDipendenti(inail10sm inail10sm)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.inail10sm itemcalcolo;
                if (inail10sm.Id != 0)
                {
                    // An Id that isn't in the table yields null here, and the loop below then
                    // fails; a non-zero Id must exist.
                    itemcalcolo = db.inail10sm.FirstOrDefault(x => x.Id == inail10sm.Id);
                    foreach (var itemretrib in itemcalcolo.inail10smretribuzioniesenti) db.Remove(itemretrib);
                }
                else itemcalcolo = new Libreria.Model.inail10sm();
                inail10sm.CopiaProprieta(itemcalcolo);
                // ListaRetribuzioniEsenti must not be null; each entry becomes a new child row.
                foreach (var calcoloretrib in inail10sm.ListaRetribuzioniEsenti)
                {
                    Libreria.Model.inail10smretribuzioniesenti calcolo = new Libreria.Model.inail10smretribuzioniesenti();
                    calcoloretrib.CopiaProprieta(calcolo);
                    itemcalcolo.inail10smretribuzioniesenti.Add(calcolo);
                }
                // A new entity still has Id 0 after the copy because the model's Id was 0, so only
                // new calculations are added to the set.
                if (itemcalcolo.Id == 0) db.inail10sm.Add(itemcalcolo);
                // One SaveChanges commits the removals, the update and the new child rows
                // together.
                db.SaveChanges();

            }
        }

        internal void CancellaDipendenti(int idinail10sm)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The exempt rows are included explicitly so they can be removed along with the
                // parent; an unknown id does nothing.
                Libreria.Model.inail10sm itemcalcolo = db.inail10sm.Include("inail10smretribuzioniesenti").FirstOrDefault(x => x.Id == idinail10sm);
                if (itemcalcolo != null)
                {
                    foreach (var itemretrib in itemcalcolo.inail10smretribuzioniesenti) db.Remove(itemretrib);
                    db.Remove(itemcalcolo);
                    db.SaveChanges();
                }
            }
        }

        #endregion

        #region artigiani
        /// <summary>
        /// Inserts or updates an artisan calculation and writes the generated Id back to the model,
        /// so saving the same object again updates it instead of inserting a duplicate.
        /// </summary>
        internal void AggiornaArtigiani(Inail10smartigiani inail10smartigiani)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.inail10smartigiani itemcalcolo;
                if (inail10smartigiani.Id != 0)
                {
                    itemcalcolo = db.inail10smartigiani.FirstOrDefault(x => x.Id == inail10smartigiani.Id);
                }
                else itemcalcolo = new Libreria.Model.inail10smartigiani();
                inail10smartigiani.CopiaProprieta(itemcalcolo);
                if (itemcalcolo.Id == 0) db.inail10smartigiani.Add(itemcalcolo);
                db.SaveChanges();
                inail10smartigiani.Id = itemcalcolo.Id;
            }
        }

        /// <summary>
        /// Deletes the given artisan calculation, then every other calculation for the same artisan
        /// and year. The two saves are separate, so the first deletion stays committed even if the
        /// second fails.
        /// </summary>
        internal void CancellaArtigiani(int idinail10smartigiani)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.inail10smartigiani itemcalcolo = db.inail10smartigiani.FirstOrDefault(x => x.Id == idinail10smartigiani);
                if (itemcalcolo != null)
                {
                    // Key values are read before removal because the entity is deleted by the next
                    // save.
                    int idinailartigiani = itemcalcolo.IdInailArtigiani;
                    int anno = itemcalcolo.Anno;
                    db.Remove(itemcalcolo);
                    db.SaveChanges();

                    foreach (var itemarartigiano in db.inail10smartigiani.Where(x => x.IdInailArtigiani == idinailartigiani && x.Anno == anno)) db.Remove(itemarartigiano);
                    db.SaveChanges();
                }
            }
        }
        #endregion

        #region contributi
        /// <summary>
        /// Inserts or updates a contribution calculation and writes the generated Id back so later
        /// saves update the same row.
        /// </summary>
        internal void AggiornaContributi(Inail10smcontributiassociativi inail10smcontributi)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.inail10smcontributiassociativi itemcalcolo;
                if (inail10smcontributi.Id != 0)
                {
                    itemcalcolo = db.inail10smcontributiassociativi.FirstOrDefault(x => x.Id == inail10smcontributi.Id);
                }
                else itemcalcolo = new Libreria.Model.inail10smcontributiassociativi();
                inail10smcontributi.CopiaProprieta(itemcalcolo);
                if (itemcalcolo.Id == 0) db.inail10smcontributiassociativi.Add(itemcalcolo);
                db.SaveChanges();
                inail10smcontributi.Id = itemcalcolo.Id;
            }
        }

        /// <summary>
        /// Deletes one contribution calculation; an unknown id does nothing.
        /// </summary>
        internal void CancellaContributi(int idinail10smcontributi)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.inail10smcontributiassociativi itemcalcolo = db.inail10smcontributiassociativi.FirstOrDefault(x => x.Id == idinail10smcontributi);
                if (itemcalcolo != null)
                {
                    db.Remove(itemcalcolo);
                    db.SaveChanges();
                }
            }
        }
        #endregion

        #region gestione riepilogo
        /// <summary>
        /// Saves the yearly settings, deletes the following year's payment rows that are not in
        /// use, then writes one row per payment line, or up to four instalment rows. Returns false
        /// when an existing row's amount changed, otherwise the result of db.Salvadati.
        /// </summary>
        internal bool AggiornaRiepilogo(int idazienda, int anno, ObservableCollection<RiepilogoF24> listaf24, AziendeDatiAnnuali datiannuali)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // First throws when the company is missing; tributi, their usage rows and the
                // yearly rows are loaded together for the steps below.
                var itemazienda = db.aziende.Include("tributi").Include("tributi.tributiutilizzo").Include("aziendedatiannuali").First(x => x.Id == idazienda);
                var itemdatiannuali = itemazienda.aziendedatiannuali.FirstOrDefault(x => x.Anno == anno);
                if (itemdatiannuali == null)
                {
                    itemdatiannuali = new Libreria.Model.aziendedatiannuali();
                    // Company id and year are stored as Int16 on the yearly row.
                    itemdatiannuali.IdAzienda = (Int16)idazienda;
                    itemdatiannuali.Anno = (Int16)anno;
                    db.aziendedatiannuali.Add(itemdatiannuali);
                }
                itemdatiannuali.ImportoAnticipatoInail = datiannuali.ImportoAnticipatoInail;
                itemdatiannuali.swRateazioneInail = datiannuali.swRateazioneInail;
                itemdatiannuali.swConfermaRateazioneInail = datiannuali.swConfermaRateazioneInail;
                itemdatiannuali.swRequisitiL2962006 = datiannuali.swRequisitiL2962006;
                itemdatiannuali.swDelegaInailSeparata = datiannuali.swDelegaInailSeparata;
                // swEsclusioneInail is overwritten only when the caller supplies a value, while
                // the other flags are always replaced, null included.
                if (datiannuali.swEsclusioneInail != null) itemdatiannuali.swEsclusioneInail = datiannuali.swEsclusioneInail;
                db.SaveChanges();

                bool swmodifica = false;

                // Removes the following year's rows of this kind that have no usage entry, so rows
                // already in use stay and may be matched and updated below.
                foreach(var itemtributo in itemazienda.tributi.Where(x => x.Anno == anno + 1 && x.Tipo == "IN" && x.Provenienza == "P"))
                {
                    if (itemtributo.tributiutilizzo.FirstOrDefault() == null)
                        db.Remove(itemtributo);
                }
                db.SaveChanges();

                foreach (var item in listaf24)
                {

                    // Holds up to four instalment amounts; only the first numerorate are written.
                    // Without an instalment plan, index 0 keeps the full amount.
                    decimal[] arrotributi = new decimal[4];
                    arrotributi[0] = item.Importo;

                    decimal imported = 0;
                    int numerorate = 1;
                    //se c'? il codice annuo ed ? abilitata la rateazione, vengono fatte le rate 
                    if (item.Codice == "90" + (anno + 1).ToString("0000") && datiannuali.swRateazioneInail == true)
                    {
                        // Reached only for the yearly code, "90" plus the next year in four digits
                        // (anno 2024 gives "902025"), and when swRateazioneInail is true.
                        numerorate = 4;
                        // Splits the amount into a base and a remainder, both shared over four
                        // instalments. Example: Importo 1010.00 gives imported 1000.00, per1
                        // 10.00, imporateaz 250.00 and, after the later division, per1 2.50.
                        // Math.Round here uses banker's rounding.
                        imported = Math.Round(item.Importo / (decimal)1.01, 2);
                        decimal per1 = item.Importo - imported;
                        //poi importo fratto 4
                        decimal imporateaz = Math.Round(imported / 4, 2);
                        // tasso and the day counts below set the increment for years without their
                        // own block further down; the per-year blocks replace those increments.
                        decimal tasso = 2.5M;
                        if (anno == 2013) tasso = 2.08M;
                        else if (anno == 2014) tasso = 1.35M;
                        else if (anno == 2023) tasso = 3.76M;
                        else if (anno == 2024) tasso = 3.41M;
                        //date di scadenza delle rate
                        DateTime datascadenza = new DateTime(anno + 1, 2, 16);
                        // Instalment dates are the 16th of February, May, August and November of
                        // the following year; the day differences from February scale the
                        // increment.
                        DateTime datascadenza1 = new DateTime(anno + 1, 5, 16);
                        DateTime datascadenza2 = new DateTime(anno + 1, 8, 16);
                        DateTime datascadenza3 = new DateTime(anno + 1, 11, 16);
                        per1 = Math.Round(per1 / 4, 2);

                        //imputo la prima rata (esenti)
                        arrotributi[0] = imporateaz + per1;

                        //imputo rate successive
                        arrotributi[1] = imporateaz + Math.Round(imporateaz * tasso / 100 * (decimal)(datascadenza1 - datascadenza).Days / 365, 2) + per1;
                        arrotributi[2] = imporateaz + Math.Round(imporateaz * tasso / 100 * (decimal)(datascadenza2 - datascadenza).Days / 365, 2) + per1;
                        arrotributi[3] = imporateaz + Math.Round(imporateaz * tasso / 100 * (decimal)(datascadenza3 - datascadenza).Days / 365, 2) + per1;
                        // In these two years there are three instalments: the first covers two
                        // shares, and only indexes 0 to 2 are written, in months shifted by three.
                        if (anno == 2013)
                        {
                            arrotributi[0] = 2 * imporateaz + 2 * per1;
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0524274M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.1048548M, 2) + per1;
                            numerorate = 3;
                        }
                        // From here on, each listed year replaces the day-based increments with
                        // its own fixed multipliers of imporateaz.
                        if (anno == 2014)
                        {
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0329178M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.0669452M, 2) + per1;
                            arrotributi[3] = imporateaz + Math.Round(imporateaz * 0.1009726M, 2) + per1;
                        }
                        if (anno == 2015)
                        {
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0172603M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.0349041M, 2) + per1;
                            arrotributi[3] = imporateaz + Math.Round(imporateaz * 0.0525479M, 2) + per1;
                        }
                        if (anno == 2016)
                        {
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0134110M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.0272740M, 2) + per1;
                            arrotributi[3] = imporateaz + Math.Round(imporateaz * 0.0411370M, 2) + per1;
                        }
                        if (anno == 2017)
                        {
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0165808M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.0337205M, 2) + per1;
                            arrotributi[3] = imporateaz + Math.Round(imporateaz * 0.0508603M, 2) + per1;
                        }
                        if (anno == 2018)
                        {
                            arrotributi[0] = 2 * imporateaz + 2 * per1;
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0269699M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.0539397M, 2) + per1;
                            numerorate = 3;
                        }
                        if (anno == 2019)
                        {
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0226767M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.0461178M, 2) + per1;
                            arrotributi[3] = imporateaz + Math.Round(imporateaz * 0.0695589M, 2) + per1;
                        }
                        if (anno == 2020)
                        {
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0143863M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.0292575M, 2) + per1;
                            arrotributi[3] = imporateaz + Math.Round(imporateaz * 0.0441288M, 2) + per1;
                        }
                        if (anno == 2021)
                        {
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0024384M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.0049589M, 2) + per1;
                            arrotributi[3] = imporateaz + Math.Round(imporateaz * 0.0074795M, 2) + per1;
                        }
                        if (anno == 2022)
                        {
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0416959M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.0847973M, 2) + per1;
                            arrotributi[3] = imporateaz + Math.Round(imporateaz * 0.1278986M, 2) + per1;
                        }
                        if (anno == 2023)
                        {
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0927123M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.1874849M, 2) + per1;
                            arrotributi[3] = imporateaz + Math.Round(imporateaz * 0.2822575M, 2) + per1;
                        }
                        if (anno == 2024)
                        {
                            arrotributi[1] = imporateaz + Math.Round(imporateaz * 0.0822137M, 2) + per1;
                            arrotributi[2] = imporateaz + Math.Round(imporateaz * 0.1681644M, 2) + per1;
                            arrotributi[3] = imporateaz + Math.Round(imporateaz * 0.2541151M, 2) + per1;
                        }
                    }

                    // Instalment rows always belong to the year after anno.
                    int annodelega = anno + 1;
                    //analizzo tutte le rate
                    for (int i = 0; i < numerorate; i++)
                    {
                        // Instalment i maps to month 1, 4, 7 or 10.
                        int mesedelega = 1 + (i) * 3;
                        imported = arrotributi[i];
                        decimal oldimporto = 0;

                        // Looks for an existing row of this kind for the company, year and month
                        // so it is updated instead of duplicated; otherwise a new one is created.
                        var itemtributo = db.tributi.FirstOrDefault(x => x.IdAzienda == idazienda && x.Anno == annodelega && x.Mese == mesedelega && x.Provenienza == "P" && x.Tipo == "IN");
                        if (itemtributo == null)
                            itemtributo = new Libreria.Model.tributi();
                        else
                            oldimporto = itemtributo.Importo;

                        itemtributo.IdAzienda = (Int16)idazienda;
                        itemtributo.Anno = annodelega;
                        itemtributo.Tipo = "IN";
                        itemtributo.Provenienza = "P";
                        itemtributo.Codice = "P";
                        // The office code is padded to 5 digits.
                        if (!itemazienda.InailSede.IsNullOrZero()) itemtributo.SedeRegione = itemazienda.InailSede.Value.ToString("00000");
                        if (!itemazienda.InailSede.IsNullOrZero()) itemtributo.Matricola = itemazienda.InailNumero.Value.ToString("00000000");
                        // Matricola is the 8-digit number followed by a 2-digit control code, "00"
                        // when the code is missing; e.g. 1234567 and 5 give "0123456705".
                        if (!itemazienda.InailControCodice.IsNullOrZero()) itemtributo.Matricola += itemazienda.InailControCodice.Value.ToString("00"); else itemtributo.Matricola += "00";
                        itemtributo.Mese = 1 + (i) * 3;
                        // In 2013 and 2018 the three instalments move to months 4, 7 and 10.
                        if (anno == 2013 || anno == 2018) itemtributo.Mese += 3;
                        // The payment line's code goes into PeriodoDa, which later tells
                        // instalment rows from others by their "90" prefix.
                        itemtributo.PeriodoDa = item.Codice;

                        // A negative amount is stored as its absolute value with type "C"; zero or
                        // positive is stored with type "D".
                        if (imported < 0)
                        {
                            itemtributo.Importo = imported * -1;
                            itemtributo.TipoImporto = "C";
                        }
                        else
                        {
                            itemtributo.Importo = imported;
                            itemtributo.TipoImporto = "D";
                        }
                        // NumeroDelega is set to 99 only when separate delegation is on; otherwise
                        // any stored value is left alone.
                        if (datiannuali.swDelegaInailSeparata == true) itemtributo.NumeroDelega = 99;
                        if (itemtributo.Id == 0) db.tributi.Add(itemtributo);
                        else
                        {
                            // Only an existing row whose amount changed marks the run as modified;
                            // new rows don't.
                            if (itemtributo.Importo != oldimporto) swmodifica = true;
                        }
                    }
                }
                // Changes are saved in both branches; the false return only signals that an
                // existing amount was changed.
                if (swmodifica)
                {
                    db.Salvadati();
                    return false;
                }
                else
                {
                    return db.Salvadati();
                }
            }

        }
        #endregion

        #region gestione aziende
        /// <summary>
        /// Lists every company with its registry data, using the registry name as internal
        /// description when DescrizioneInterna is empty.
        /// </summary>
        internal ObservableCollection<Aziende> GetAziende()
        {
            ObservableCollection<Aziende> listaaziende = new ObservableCollection<Aziende>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach(var item in db.aziende.Include("anagrafica"))
                {
                    Aziende itemaziende = new Aziende();
                    itemaziende.Id = (int)item.Id;
                    itemaziende.Codice = item.Codice;
                    itemaziende.RagionprineVane = item.anagrafica.RagionprineVane;
                    itemaziende.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    itemaziende.PartitaIva = item.anagrafica.PartitaIva;
                    if (string.IsNullOrEmpty(item.anagrafica.DescrizioneInterna)) itemaziende.DescrizioneInterna = item.anagrafica.RagionprineVane;
                    else itemaziende.DescrizioneInterna = item.anagrafica.DescrizioneInterna;
                    itemaziende.IdAnagrafica = item.anagrafica.Id;
                    itemaziende.IdStudio = item.Studio;
                    itemaziende.InailSede = item.InailSede;
                    itemaziende.InailNumero = item.InailNumero;
                    itemaziende.InailControCodice = item.InailControCodice;
                    listaaziende.Add(itemaziende);
                }
            }
            return listaaziende;
        }

        /// <summary>
        /// Lists every studio, fetching each one's registry record through
        /// GestioneAnagraficaProvider, one call per studio.
        /// </summary>
        internal ObservableCollection<Studio> GetStudi()
        {
            ObservableCollection<Studio> liststudi = new ObservableCollection<Studio>();
            using(LibreriaDBContext db=new LibreriaDBContext())
            {
                foreach(var item in db.studio.Include("anagrafica"))
                {
                    Studio itemstudio = new Studio();
                    itemstudio.Id = item.Id;
                    itemstudio.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);
                    liststudi.Add(itemstudio);
                }
            }
            return liststudi;
        }

        #endregion


        #region cambio posizioni
        /// <summary>
        /// Lists employment relationships of the company active in anno: hired in or before that
        /// year and either never dismissed or dismissed in that year or later.
        /// </summary>
        internal ObservableCollection<Dipendente> CaricaDipendentiCambio(int anno, int idazienda)
        {
            ObservableCollection<Dipendente> listadipendenti = new ObservableCollection<Dipendente>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var itemrapporti in db.rapportilavoro.Include("anagrafica").Where(x => x.IdAzienda == idazienda && x.DataAssunzione.Year <= anno && (x.DataLicenziamento == null || ((DateTime)x.DataLicenziamento).Year >= anno)))
                {
                    Dipendente item = new Dipendente();
                    item.IdRapporto = itemrapporti.Id;
                    item.Matricola = itemrapporti.ProgressivoAssunzione;
                    item.Nome = itemrapporti.anagrafica.RagionprineVane;
                    item.DataAssunzione = itemrapporti.DataAssunzione;
                    item.DataLicenziamento = itemrapporti.DataLicenziamento;
                    listadipendenti.Add(item);
                }
            }
            return listadipendenti;
        }

        /// <summary>
        /// Lists a relationship's payslips for the year. MeseCompetenza is read as year × 100 +
        /// month, so 202403 gives year 2024 and month "03". Position details come from
        /// listaposizionidipendenti, so CaricaDatiAzienda must have run for the same company and
        /// year.
        /// </summary>
        internal ObservableCollection<CedoliniCambio> CaricaCedoliniCambio(int anno, int idrapporto)
        {
            ObservableCollection<CedoliniCambio> listacedolini = new ObservableCollection<CedoliniCambio>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var itemcedolini in db.cedolini.Include("cedolinitipi").Include("rapportilavorovarianti").Include("rapportilavorovarianti").Where(x => x.cedolinitipi.MeseCompetenza / 100 == anno && x.rapportilavorovarianti.IdRapportoLavoro == idrapporto))
                {
                    CedoliniCambio item = new CedoliniCambio();
                    item.Id = itemcedolini.Id;
                    item.Mese = (itemcedolini.cedolinitipi.MeseCompetenza % 100).ToString("00");
                    item.TipoElaborazione = itemcedolini.cedolinitipi.Descrizione;
                    if (itemcedolini.IdPosizioneInail != null)
                    {
                        // A payslip whose position is not in the loaded list, or has no tariff
                        // item, is shown with Pat "N/D".
                        var itemposizione = listaposizionidipendenti.FirstOrDefault(x => x.Id == itemcedolini.IdPosizioneInail);
                        if (itemposizione != null && itemposizione.VoceTariffa != null)
                        {
                            item.Pat = itemposizione.Pat;
                            // The tariff item is padded to 4 digits, e.g. 123 becomes "0123".
                            item.Voce = itemposizione.VoceTariffa.Value.ToString("0000");
                            item.Descrizione = itemposizione.Descrizione;
                        }
                        else
                        {
                            item.Pat = "N/D";
                        }
                    }
                    else item.Pat = "N/D";
                    listacedolini.Add(item);
                }
            }
            return listacedolini;
        }

        /// <summary>
        /// Moves every selected payslip to the given position by rewriting IdPosizioneInail;
        /// unselected ones are untouched.
        /// </summary>
        internal void EseguiCambio(ObservableCollection<CedoliniCambio> listacedolini, Aziendeinailposizioni posizione)
        {
            using(LibreriaDBContext db=new LibreriaDBContext())
            { 
                // Each selected payslip is saved on bridator own, so the ones before an error stay
                // moved.
                foreach (var item in listacedolini.Where(x => x.Selezione))
                {
                    // First throws when a listed payslip no longer exists, which stops the
                    // remaining moves.
                    var itemcedolino = db.cedolini.First(x => x.Id == item.Id);
                    itemcedolino.IdPosizioneInail = posizione.Id;
                    db.Salvadati();
                }
            }
        }
        #endregion

        /// <summary>
        /// Rebuilds only the later instalments of the following year's yearly amount with fixed
        /// per-year multipliers, and returns a report of old and new amounts. Returns an empty
        /// string when the stored yearly row doesn't already have swRateazioneInail true; that
        /// check comes before the caller's flags are copied in.
        /// </summary>
        public string RicalcoloRate(int idazienda, int anno, ObservableCollection<RiepilogoF24> listaf24, AziendeDatiAnnuali datiannuali)
        {
            decimal impo01 = 0M;
            decimal impo02 = 0M;
            decimal impo03 = 0M;

            // Per-year multipliers of the instalment base for instalments two, three and four; any
            // unlisted year gets zero, so those instalments carry no increment.
            switch (anno)
            {
                case 2012:
                    impo01 = 0.0741288M; impo02 = 0.1525178M; impo03 = 0.2309068M;
                    break;
                case 2013:
                    impo01 = 0M; impo02 = 0.0524274M; impo03 = 0.1048548M;
                    break;
                case 2014:
                    impo01 = 0.0329178M; impo02 = 0.0669452M; impo03 = 0.1009726M;
                    break;
                case 2015:
                    impo01 = 0.0172603M; impo02 = 0.0349041M; impo03 = 0.0525479M;
                    break;
                case 2016:
                    impo01 = 0.0134110M; impo02 = 0.0272710M; impo03 = 0.0411370M;
                    break;
                case 2017:
                    impo01 = 0.0165808M; impo02 = 0.0337205M; impo03 = 0.0508603M;
                    break;
                case 2018:
                    impo01 = 0.00M; impo02 = 0.0269699M; impo03 = 0.0539397M;
                    break;
                case 2019:
                    impo01 = 0.0226767M; impo02 = 0.0461178M; impo03 = 0.0695589M;
                    break;
                case 2020:
                    impo01 = 0.0143863M; impo02 = 0.0292575M; impo03 = 0.0441288M;
                    break;
                case 2021:
                    impo01 = 0.0024384M; impo02 = 0.0049589M; impo03 = 0.0074795M;
                    break;
                case 2022:
                    impo01 = 0.0416959M; impo02 = 0.0847973M; impo03 = 0.1278986M;
                    break;
                case 2023:
                    impo01 = 0.0927123M; impo02 = 0.1874849M; impo03 = 0.2822575M;
                    break;
                case 2024:
                    impo01 = 0.0822137M; impo02 = 0.1681644M; impo03 = 0.2541151M;
                    break;
                default:
                    impo01 = 0M; impo02 = 0M; impo03 = 0M;
                    break;

            }

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                decimal importorata1 = 0, importorata2 = 0, importorata3 = 0;

                var itemazienda = db.aziende.Include("tributi").Include("tributi.tributiutilizzo").Include("aziendedatiannuali").Include("anagrafica").First(x => x.Id == idazienda);
                var itemdatiannuali = itemazienda.aziendedatiannuali.FirstOrDefault(x => x.Anno == anno);

                // A new yearly row has no plan flag, so the method returns at the next check and
                // the pending insert is discarded with the context.
                if (itemdatiannuali == null)
                {
                    itemdatiannuali = new Libreria.Model.aziendedatiannuali();
                    itemdatiannuali.IdAzienda = (Int16)idazienda;
                    itemdatiannuali.Anno = (Int16)anno;
                    db.aziendedatiannuali.Add(itemdatiannuali);
                }
                if (itemdatiannuali.swRateazioneInail != true)
                {
                    return string.Empty;
                }
                itemdatiannuali.ImportoAnticipatoInail = datiannuali.ImportoAnticipatoInail;
                itemdatiannuali.swRateazioneInail = datiannuali.swRateazioneInail;
                itemdatiannuali.swConfermaRateazioneInail = datiannuali.swConfermaRateazioneInail;
                itemdatiannuali.swRequisitiL2962006 = datiannuali.swRequisitiL2962006;
                itemdatiannuali.swDelegaInailSeparata = datiannuali.swDelegaInailSeparata;

                db.SaveChanges();

                // Existing instalment rows are read from month 4 on, or month 7 in 2013 and 2018,
                // leaving the first instalment untouched.
                int meseiniziale = 4;
                if (anno == 2013 || anno == 2018) meseiniziale = 7;

                foreach (var itemtributo in itemazienda.tributi.Where(x => x.Anno == anno + 1 && x.Tipo == "IN" && x.Provenienza == "P" && x.PeriodoDa.StartsWith("90") && x.Mese >= meseiniziale))
                {
                    // Old amounts are kept for the report before unused rows are deleted.
                    switch (itemtributo.Mese)
                    {
                        case 4: importorata1 = itemtributo.Importo; break;
                        case 7: importorata2 = itemtributo.Importo; break;
                        case 10: importorata3 = itemtributo.Importo; break;

                    }

                    // Rows linked to a usage entry are kept; the others are removed and recreated
                    // below.
                    if (itemtributo.tributiutilizzo.FirstOrDefault() == null)
                        db.Remove(itemtributo);
                }
                db.SaveChanges();

                // The report starts with the company name padded to 65 characters and the 8-digit
                // number; InailNumero must have a value.
                StringBuilder sb = new StringBuilder(itemazienda.anagrafica.RagionprineVane.PadRight(65) + itemazienda.InailNumero.Value.ToString("00000000") + " ");

                // Declared outside the loop, so the report below shows the amounts from the last
                // matching payment line, or zeros when none matched.
                decimal[] arrotributi = new decimal[4];
                foreach (var item in listaf24)
                {

                    decimal imported = 0;

                    int numerorate = 1;
                    //se c'? il codice annuo ed ? abilitata la rateazione, vengono fatte le rate 
                    if (item.Codice == "90" + (anno + 1).ToString("0000") && datiannuali.swRateazioneInail == true)
                    {
                        numerorate = 4;
                        imported = Math.Round(item.Importo / (decimal)1.01, 2);
                        decimal per1 = item.Importo - imported;
                        //poi importo fratto 4
                        decimal imporateaz = Math.Round(imported / 4, 2);
                        per1 = Math.Round(per1 / 4, 2);
                        // Index 0 is zeroed and the loop starts at 1 or later, so the first
                        // instalment row is never rewritten here.
                        arrotributi[0] = 0;
                        //imputo rate successive
                        arrotributi[1] = imporateaz + Math.Round(imporateaz * impo01, 2) + per1;
                        arrotributi[2] = imporateaz + Math.Round(imporateaz * impo02, 2) + per1;
                        arrotributi[3] = imporateaz + Math.Round(imporateaz * impo03, 2) + per1;

                        // In 2013 and 2018 the loop starts at index 2, so only the rows for months
                        // 7 and 10 are rebuilt.
                        int primarata = 1;
                        if (anno == 2013 || anno == 2018) primarata = 2;

                        //analizzo tutte le rate
                        for (int i = primarata; i < numerorate; i++)
                        {
                            imported = arrotributi[i];
                            int mesedelega = 1 + (i) * 3;
                            decimal oldimporto = 0;

                            // Unused rows were deleted and saved above, so a row found here is one
                            // kept because it has a usage entry; it is still updated, and the
                            // report notes the change.
                            var itemtributo = db.tributi.FirstOrDefault(x => x.IdAzienda == idazienda && x.Anno == anno + 1 && x.Tipo == "IN" && x.Provenienza == "P" && x.PeriodoDa.StartsWith("90") && x.Mese == mesedelega);
                            if (itemtributo == null)
                                itemtributo = new Libreria.Model.tributi();
                            else
                                oldimporto = itemtributo.Importo;

                            itemtributo.IdAzienda = (Int16)idazienda;
                            itemtributo.Anno = anno + 1;
                            itemtributo.Tipo = "IN";
                            itemtributo.Provenienza = "P";
                            itemtributo.Codice = "P";
                            if (!itemazienda.InailSede.IsNullOrZero()) itemtributo.SedeRegione = itemazienda.InailSede.Value.ToString("00000");
                            if (!itemazienda.InailSede.IsNullOrZero()) itemtributo.Matricola = itemazienda.InailNumero.Value.ToString("00000000");
                            if (!itemazienda.InailControCodice.IsNullOrZero()) itemtributo.Matricola += itemazienda.InailControCodice.Value.ToString("00"); else itemtributo.Matricola += "00";
                            itemtributo.Mese = 1 + (i) * 3;
                            itemtributo.PeriodoDa = item.Codice;

                            if (imported < 0)
                            {
                                itemtributo.Importo = imported * -1;
                                itemtributo.TipoImporto = "C";
                            }
                            else
                            {
                                itemtributo.Importo = imported;
                                itemtributo.TipoImporto = "D";
                            }
                            if (datiannuali.swDelegaInailSeparata == true) itemtributo.NumeroDelega = 99;
                            // New rows are added silently; an existing row appends an error line
                            // with its old and new amounts.
                            if (itemtributo.Id == 0) db.tributi.Add(itemtributo);
                            else sb.Append("Errore sulla rata pagata nr. " + i + " da " + oldimporto.ToString("#####.00").PadLeft(8) + " a " + imported.ToString("#####.00").PadLeft(8));
                        }
                    }
                }
                // Amounts use "#####.00" padded to 8, so 254.02 prints as "  254.02" and zero as "
                // .00". Instalment 2 is omitted in 2013 and 2018.
                if (anno != 2013 && anno != 2018) sb.Append("Rata 2 da " + importorata1.ToString("#####.00").PadLeft(8) + " a " + arrotributi[1].ToString("#####.00").PadLeft(8));
                sb.Append(" Rata 3 da " + importorata2.ToString("#####.00").PadLeft(8) + " a " + arrotributi[2].ToString("#####.00").PadLeft(8));
                sb.Append(" Rata 4 da " + importorata3.ToString("#####.00").PadLeft(8) + " a " + arrotributi[3].ToString("#####.00").PadLeft(8));

                // The result of this save is ignored; the report is returned either way.
                Libreria.GestioneDB.Salvadati(db);

                return sb.ToString();
            }
        }


        /// <summary>
        /// Returns false only when a matching payment row exists with a different amount; no match
        /// or an equal amount returns true.
        /// </summary>
        internal bool CheckTributo(Libreria.Model.tributi tributo)
        {
            bool swreturn = true;

            using(LibreriaDBContext db=new LibreriaDBContext())
            {
                // The "90" prefix test is on the passed tributo, so when its PeriodoDa lacks that
                // prefix no row matches and the result is true.
                var item = db.tributi.FirstOrDefault(x=>x.IdAzienda == tributo.IdAzienda && x.Anno==tributo.Anno && x.Tipo=="IN" && x.Provenienza=="P" && x.Codice=="P" && x.SedeRegione==tributo.SedeRegione && x.Matricola==tributo.Matricola && x.Mese == tributo.Mese && tributo.PeriodoDa.StartsWith("90"));
                if(item!=null)
                {
                    if(item.Importo != tributo.Importo) swreturn = false;
                }
            }
            return swreturn;
        }

        /// <summary>
        /// Tells whether the company already has a payment row of this kind for month 1 of the
        /// given year; the year is used as passed, with no offset.
        /// </summary>
        internal bool EsisteTributo(int idazienda, int anno)
        {
            bool swreturn = false;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var item = db.tributi.FirstOrDefault(x => x.IdAzienda == idazienda && x.Anno == anno && x.Tipo == "IN" && x.Provenienza == "P" && x.Codice == "P" && x.Mese==1);
                if (item != null) swreturn = true;
            }
            return swreturn;
        }
    }
}
