/*
 * Reads and updates payroll data for month-end consolidation. Each public or internal method opens
 * its own LibreriaDBContext and works on companies, studios, payslip periods (cedolinitipi),
 * payslips, numbering rows and employment relationships. Months are encoded as year*100+month
 * integers, so March 2024 is 202403; these keys are compared with MeseCompetenza, MeseFiscale and
 * MeseCertificazione. The check methods return one text line per finding and an empty string when
 * nothing is found, so a caller can join their results into one report. CaricaCedolinitipi can
 * insert a period row, and the consolidation, numbering-reset and workforce methods save changes.
 */
using GestioneAnagrafica;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;

namespace ConsolidamentoCedolini.DataAccess
{
    /// <summary>
    /// Creating an instance runs a database query, because the constructor loads the period table.
    /// </summary>
    public class ConsolidamentoCedoliniProvider
    {
        /// <summary>
        /// Snapshot of the whole cedolinitipi table taken by the constructor. It is read only by
        /// VerificaNonStampati to add a period description, so periods inserted afterwards are not
        /// in it.
        /// </summary>
        ObservableCollection<Libreria.Model.cedolinitipi> listacedolinitipi;
        /// <summary>
        /// Reads every cedolinitipi row into the cache. The loop runs inside the using block, so
        /// the context is disposed only after the rows have been read.
        /// </summary>
        public ConsolidamentoCedoliniProvider()
        {
            listacedolinitipi = new ObservableCollection<Libreria.Model.cedolinitipi>();
            using (var db = new LibreriaDBContext())
            {
                foreach (var record in db.cedolinitipi)
                {
                    listacedolinitipi.Add(record);
                }
            }

        }


        #region Selezioni Anagrafiche
        /// <summary>
        /// Groups the flat selection rows into headers with their registry ids. Rows with
        /// IdSelezioniAnagrafiche 0 are headers; every other row is a detail pointing to the header
        /// whose Id it holds. For example, header Id 5 with details (IdSelezioniAnagrafiche 5,
        /// IdAnagrafica 12) and (5, 40) becomes header 5 with [12, 40]. Detail rows are not
        /// returned themselves. Details whose header is absent are dropped.
        /// </summary>
        public ObservableCollection<ConsolidamentoCedolini.Model.SelezioniAnagrafiche> CaricaSelezioniAnagrafiche()
        {
            ObservableCollection<ConsolidamentoCedolini.Model.SelezioniAnagrafiche> ListaSelezioniAnagrafiche = GetSelezioniAnagrafiche();
            ObservableCollection<ConsolidamentoCedolini.Model.SelezioniAnagrafiche> ListaSelezioniAnagraficheFinale = new ObservableCollection<ConsolidamentoCedolini.Model.SelezioniAnagrafiche>();
            // Headers must be collected before the second loop, because that loop finds each
            // header in the final list.
            foreach (var selezione in ListaSelezioniAnagrafiche.Where(z => z.IdSelezioniAnagrafiche == 0))
            {
                selezione.SelezioniAnagraficheDettaglio = new ObservableCollection<int>();
                ListaSelezioniAnagraficheFinale.Add(selezione);
            }
            foreach (var record in ListaSelezioniAnagrafiche.Where(z => z.IdSelezioniAnagrafiche != 0))
            {
                var x = ListaSelezioniAnagraficheFinale.FirstOrDefault(z => z.Id == record.IdSelezioniAnagrafiche);
                if (x != null)
                    x.SelezioniAnagraficheDettaglio.Add(record.IdAnagrafica.Value);
            }

            return ListaSelezioniAnagraficheFinale;
        }

        /// <summary>
        /// Maps the selezionianagrafiche rows into model objects through the generic
        /// GestioneDB.CaricaDati, passing it a fresh context.
        /// </summary>
        ObservableCollection<ConsolidamentoCedolini.Model.SelezioniAnagrafiche> GetSelezioniAnagrafiche()
        {
            return GestioneDB.CaricaDati<ConsolidamentoCedolini.Model.SelezioniAnagrafiche, Libreria.Model.selezionianagrafiche>(new LibreriaDBContext());
        }


        #endregion


        #region Studio
        /// <summary>
        /// The inner join leaves out studios with no matching anagrafica row. Each result copies
        /// the studio's properties and then adds the name and fiscal code from the registry.
        /// </summary>
        public ObservableCollection<ConsolidamentoCedolini.Model.Studio> GetStudio()
        {
            ObservableCollection<Model.Studio> StudioRecord = new ObservableCollection<Model.Studio>();
            StudioRecord.Clear();
            using (var db = new LibreriaDBContext())
            {
                var query = from studio in db.studio
                            join anagrafica in db.anagrafica
                            on studio.IdAnagrafica equals anagrafica.Id
                            select new { studio, anagrafica.RagionprineVane, anagrafica.CodiceFiscale };
                foreach (var record in query)
                {
                    var st = new Model.Studio();
                    GestioneDB.CopiaProprieta(record.studio, st);
                    st.RagionprineVane = record.RagionprineVane;
                    st.CodiceFiscale = record.CodiceFiscale;
                    StudioRecord.Add(st);
                }

            }
            return StudioRecord;
        }
        #endregion


        #region Aziende
        /// <summary>
        /// Companies of one studio code joined with their registry row; companies with no registry
        /// row are left out.
        /// </summary>
        public ObservableCollection<Model.Aziende> CaricaAziende(int codicestudio)
        {
            ObservableCollection<Model.Aziende> aziende = new ObservableCollection<ConsolidamentoCedolini.Model.Aziende>();
            using (var db = new LibreriaDBContext())
            {
                var query = from aziendeRec in db.aziende
                            join anagrafica in db.anagrafica
                            on aziendeRec.IdAnagrafica equals anagrafica.Id
                            where aziendeRec.Studio == codicestudio
                            select new
                            {
                                aziendeRec.Id,
                                aziendeRec.Codice,
                                anagrafica.RagionprineVane,
                                anagrafica.CodiceFiscale,
                                anagrafica.PartitaIva,
                                anagrafica.DescrizioneInterna,
                                IdAnagrafica = anagrafica.Id
                            };
                foreach (var record in query)
                {
                    var az = new Model.Aziende();
                    az.Id = (int)record.Id;
                    az.Codice = record.Codice;
                    az.RagionprineVane = record.RagionprineVane;
                    az.CodiceFiscale = record.CodiceFiscale;
                    az.PartitaIva = record.PartitaIva;
                    // An empty internal description falls back to the company name, so a company
                    // with DescrizioneInterna "" shows its RagionprineVane instead.
                    if (String.IsNullOrEmpty(record.DescrizioneInterna))
                        az.DescrizioneInterna = record.RagionprineVane;
                    else
                        az.DescrizioneInterna = record.DescrizioneInterna;
                    az.IdAnagrafica = record.IdAnagrafica;
                    aziende.Add(az);
                }
            }

            return aziende;
        }

        /// <summary>
        /// Uses the same projection and description fallback as CaricaAziende, computed inside the
        /// query, and also fills IdStudio.
        /// </summary>
        public Model.Aziende CaricaAzienda(int id)
        {
            using (var db = new LibreriaDBContext())
            {
                var query = from aziendeRec in db.aziende
                            join anagrafica in db.anagrafica
                            on aziendeRec.IdAnagrafica equals anagrafica.Id
                            where aziendeRec.Id == id
                            select new Model.Aziende
                            {
                                Id = (int)aziendeRec.Id,
                                Codice = aziendeRec.Codice,
                                RagionprineVane = anagrafica.RagionprineVane,
                                CodiceFiscale = anagrafica.CodiceFiscale,
                                PartitaIva = anagrafica.PartitaIva,
                                DescrizioneInterna = String.IsNullOrEmpty(anagrafica.DescrizioneInterna) ? anagrafica.RagionprineVane : anagrafica.DescrizioneInterna,
                                IdAnagrafica = anagrafica.Id,
                                IdStudio = aziendeRec.Studio,

                            };
                // Returns null when no company has this Id or bridator registry record is missing.
                return query.FirstOrDefault();
            }
        }
        #endregion
        #region Cedolinitipi
        /// <summary>
        /// Returns the periods whose competence month is the given one, creating an ordinary one if
        /// none exists. For mese 3 and anno 2024 the key is 202403.
        /// </summary>
        public ObservableCollection<Model.Cedolinitipi> CaricaCedolinitipi(int mese, int anno)
        {
            int mesecompetenza = anno * 100 + mese;
            ObservableCollection<Model.Cedolinitipi> Cedolinitipi = new ObservableCollection<Model.Cedolinitipi>();
            Cedolinitipi.Clear();

            using (var db = new LibreriaDBContext())
            {

                var query = from cedolinitipi in db.cedolinitipi
                            where cedolinitipi.MeseCompetenza == mesecompetenza
                            select cedolinitipi;
                // The query is deferred. Count runs it once here, and the loop below runs it
                // again, so a row inserted in this branch is returned too.
                if (query.Count() == 0)
                {
                    // The new period is ordinary (Tipo "O") with the fiscal month equal to the
                    // competence month. Its description is the month name from InfoGlobali,
                    // uppercased.
                    Libreria.Model.cedolinitipi x = new Libreria.Model.cedolinitipi();
                    x.Descrizione = InfoGlobali.DescrizioneMese(mese, anno).ToUpper();
                    x.MeseCompetenza = mesecompetenza;
                    x.MeseFiscale = mesecompetenza;
                    x.Tipo = "O";
                    db.Add(x);
                    // The row must be saved before the loop below, otherwise the second run of the
                    // query would not return it.
                    GestioneDB.Salvadati(db);
                }

                foreach (var record in query)
                {
                    var ced = new Model.Cedolinitipi();
                    GestioneDB.CopiaProprieta(record, ced);
                    Cedolinitipi.Add(ced);
                }
            }
            return Cedolinitipi;
        }

        /// <summary>
        /// Returns the Id of the ordinary period that matches the cash criterion of the company's
        /// first activity (lowest Id). It returns 0 when the company has no activity or no period
        /// matches.
        /// </summary>
        int PrendiCedolinitipiCompatibile(int idazienda, int anno, int mese)
        {
            using (var db = new LibreriaDBContext())
            {
                int mf = 0;
                var query = from aziendeAtt in db.aziendeattivita
                            orderby aziendeAtt.Id
                            where aziendeAtt.IdAziende == idazienda
                            select aziendeAtt;

                var azAtt = query.FirstOrDefault();
                if (azAtt != null)
                {
                    int mesecompetenza = anno * 100 + mese;
                    // Next month with year rollover; December 2024 gives 202501.
                    int mesesuccessivo = mese + 1;
                    int annosuccessivo = anno;
                    if (mesesuccessivo > 12)
                    {
                        mesesuccessivo = 1;
                        annosuccessivo++;
                    }
                    int mesescadenza = ((annosuccessivo * 100) + mesesuccessivo);
                    int mesecertificazione = 0;
                    int mesefiscale = 0;
                    // CriterioCassa "C" moves both the fiscal and the certification month to the
                    // next month, and "N" moves only the fiscal month. Any other value keeps both
                    // on the competence month. For example, anno 2024, mese 12 and "N" give a
                    // fiscal month of 202501 and a certification month of 202412.
                    if (azAtt.CriterioCassa == "C" || azAtt.CriterioCassa == "N")
                        mesefiscale = mesescadenza;
                    else
                        mesefiscale = mesecompetenza;
                    if (azAtt.CriterioCassa == "C")
                        mesecertificazione = mesescadenza;
                    else
                        mesecertificazione = mesecompetenza;
                    // All three months and Tipo "O" must match. The query has no ordering, so if
                    // several rows match, FirstOrDefault takes whichever the database returns
                    // first.
                    var queryCedTipi = from Cedolinitipi in db.cedolinitipi
                                       where Cedolinitipi.Tipo == "O"
                                       && Cedolinitipi.MeseCompetenza == mesecompetenza
                                       && Cedolinitipi.MeseCertificazione == mesecertificazione
                                       && Cedolinitipi.MeseFiscale == mesefiscale
                                       select Cedolinitipi;
                    var CedTipi = queryCedTipi.FirstOrDefault();
                    if (CedTipi != null)
                        mf = CedTipi.Id;
                }
                return mf;
            }
        }


        #endregion

        #region Numerazioni

        /// <summary>
        /// The lookup filters by Numero only, so it acts on the first numbering row with that
        /// number, whatever its company or period. swcancella deletes the row; otherwise the row is
        /// kept with Tipo "A". Nothing happens when no row has the number.
        /// </summary>
        public void AzzeramentoNumerazioneSingoloCedolino(int numerocedolino, bool swcancella)
        {
            using (var db = new LibreriaDBContext())
            {
                var query = from cedolininumerazioni in db.cedolininumerazioni
                            where cedolininumerazioni.Numero == numerocedolino
                            select cedolininumerazioni;
                var cedoli = query.FirstOrDefault();
                if (cedoli != null)
                {
                    if (swcancella)
                    {
                        db.cedolininumerazioni.Remove(cedoli);
                    }
                    else
                        cedoli.Tipo = "A";
                    db.SaveChanges();

                }
            }
        }
        #endregion

        #region Controlli del mese

        /// <summary>
        /// The company's payslips whose type has the month as competence month, of the chosen type
        /// only when one is given.
        /// </summary>
        IQueryable<Libreria.Model.cedolini> CedoliniDelMese(LibreriaDBContext db, int idazienda, int anno, int mese, Model.Cedolinitipi cedolinitipi)
        {
            // Competence-month key, e.g. 202403.
            int mesecompetenza = anno * 100 + mese;
            // The company is reached through the payslip's variant and its relationship. The
            // filter is on the period's competence month, not on a single period, so every period
            // type of the month is included unless cedolinitipi is given.
            var query = db.cedolini.Where(z => z.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                                               z.cedolinitipi.MeseCompetenza == mesecompetenza);
            if (cedolinitipi != null)
                query = query.Where(z => z.IdCedoliniTipi == cedolinitipi.Id);
            return query;
        }

        /// <summary>
        /// Employees in service in the month (hired by its last day, not dismissed before its first)
        /// with no payslip of the company's ordinary period for the month.
        /// </summary>
        public string VerificaMancanti(int idazienda, int AnnoCorrente, int MeseCorrente)
        {
            // When no compatible period exists this is 0, and the subquery below then looks for
            // payslips whose period id is 0.
            int idcedolinitipi = PrendiCedolinitipiCompatibile(idazienda, AnnoCorrente, MeseCorrente);
            DateTime datainizio = new DateTime(AnnoCorrente, MeseCorrente, 1);
            // Last day of the month: for March 2024 it is 1 April minus one day, i.e. 31 March,
            // and February 2024 ends on the 29th.
            DateTime datafine = datainizio.AddMonths(1).AddDays(-1);
            StringBuilder messaggio = new StringBuilder();
            using var db = new LibreriaDBContext();
            // A relationship is in service if it was hired by the last day and not dismissed
            // before the first. A payslip on any variant of the relationship for the compatible
            // period counts as present.
            var query = from Trl in db.rapportilavoro
                        where Trl.IdAzienda == idazienda && Trl.DataAssunzione <= datafine &&
                              (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datainizio) &&
                              !db.cedolini.Any(c => c.IdCedoliniTipi == idcedolinitipi && c.rapportilavorovarianti.IdRapportoLavoro == Trl.Id)
                        orderby Trl.ProgressivoAssunzione
                        select new { Trl.ProgressivoAssunzione, Trl.anagrafica.RagionprineVane };
            // One line per missing employee, in hiring-progressive order.
            foreach (var record in query.ToList())
                messaggio.Append("Cedolino mancante: " + record.ProgressivoAssunzione + " " + record.RagionprineVane + Environment.NewLine);
            return messaggio.ToString();
        }

        /// <summary>
        /// Payslips of the month with no page numbered as a payslip (Tipo "C") in the book; the
        /// period is named when the provider loaded it.
        /// </summary>
        internal string VerificaNonStampati(int idazienda, int AnnoCorrente, int MeseCorrente, Model.Cedolinitipi cedolinitipi)
        {
            StringBuilder messaggio = new StringBuilder();
            using var db = new LibreriaDBContext();
            // A payslip counts as printed when a numbering row exists for the same period and
            // variant with Tipo "C". Rows marked "A" by AzzeramentoNumerazioneSingoloCedolino do
            // not count.
            var query = from Tced in CedoliniDelMese(db, idazienda, AnnoCorrente, MeseCorrente, cedolinitipi)
                        where !db.cedolininumerazioni.Any(n => n.IdCedoliniTipi == Tced.IdCedoliniTipi &&
                                                               n.IdRapportiLavoroVarianti == Tced.IdRapportoLavoroVarianti && n.Tipo == "C")
                        orderby Tced.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione
                        select new
                        {
                            Tced.IdCedoliniTipi,
                            Tced.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                            Tced.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane
                        };
            foreach (var record in query.ToList())
            {
                // The description comes from the constructor's snapshot. For a period missing from
                // it, the bracketed suffix is omitted.
                var tipo = listacedolinitipi.FirstOrDefault(z => z.Id == record.IdCedoliniTipi);
                messaggio.Append("Cedolino non stampato: " + record.ProgressivoAssunzione + " " + record.RagionprineVane +
                                 (tipo == null ? "" : " (" + tipo.Descrizione + ")") + Environment.NewLine);
            }
            return messaggio.ToString();
        }

        /// <summary>
        /// Deletes the numbering rows of the company's payslips of the month (of the chosen type),
        /// so that the book numbers them again.
        /// </summary>
        internal string AzzeramentoNumerazione(int idazienda, int AnnoCorrente, int MeseCorrente, Model.Cedolinitipi cedolinitipi)
        {
            // Filters the numbering rows through their own period and variant, not through the
            // payslips, so a row is deleted even when no payslip matches it.
            int mesecompetenza = AnnoCorrente * 100 + MeseCorrente;
            using var db = new LibreriaDBContext();
            var query = db.cedolininumerazioni.Where(n => n.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                                                          n.cedolinitipi.MeseCompetenza == mesecompetenza);
            if (cedolinitipi != null)
                query = query.Where(n => n.IdCedoliniTipi == cedolinitipi.Id);
            var lista = query.ToList();
            // Returns an empty string when there is nothing to delete, so the report gets no line.
            if (lista.Count == 0)
                return string.Empty;
            db.cedolininumerazioni.RemoveRange(lista);
            db.SaveChanges();
            return "Numerazioni cancellate: " + lista.Count + Environment.NewLine;
        }

        /// <summary>
        /// Sets the consolidated flag on the month's payslips and returns the report line from
        /// ImpostaConsolidato.
        /// </summary>
        internal string ConsolidamentoCedolini(int idazienda, int AnnoCorrente, int MeseCorrente, Model.Cedolinitipi cedolinitipi)
        {
            return ImpostaConsolidato(idazienda, AnnoCorrente, MeseCorrente, cedolinitipi, true);
        }

        /// <summary>
        /// Clears the consolidated flag on the month's payslips and returns the report line from
        /// ImpostaConsolidato.
        /// </summary>
        internal string DeconsolidamentoCedolini(int idazienda, int AnnoCorrente, int MeseCorrente, Model.Cedolinitipi cedolinitipi)
        {
            return ImpostaConsolidato(idazienda, AnnoCorrente, MeseCorrente, cedolinitipi, false);
        }

        /// <summary>
        /// Marks the month's payslips consolidated (or not); only those whose mark changes are
        /// counted in the report.
        /// </summary>
        string ImpostaConsolidato(int idazienda, int anno, int mese, Model.Cedolinitipi cedolinitipi, bool consolidato)
        {
            using var db = new LibreriaDBContext();
            // A null swConsolidato counts as not consolidated. Consolidating therefore selects
            // rows with null or false, while deconsolidating selects only true rows, so null rows
            // are never rewritten to false.
            var lista = CedoliniDelMese(db, idazienda, anno, mese, cedolinitipi)
                        .Where(z => (z.swConsolidato == true) != consolidato).ToList();
            if (lista.Count == 0)
                return string.Empty;
            foreach (var cedolino in lista)
                cedolino.swConsolidato = consolidato;
            db.SaveChanges();
            return (consolidato ? "Cedolini consolidati: " : "Cedolini deconsolidati: ") + lista.Count + Environment.NewLine;
        }

        /// <summary>
        /// Workforce of the company's INPS positions: the average of the six months before the month,
        /// from the Uniemens filings, is written in ForzaSemestrePrecedente where it changes, unless
        /// the position's workforce is locked.
        /// </summary>
        internal string CalcolaForza(int idazienda, int AnnoCorrente, int MeseCorrente)
        {
            // First throws when the company does not exist. Locked positions (swBloccaForza true)
            // are skipped, while null counts as unlocked. SaveChanges runs once at the end, after
            // every changed position has been updated.
            using var db = new LibreriaDBContext();
            StringBuilder messaggio = new StringBuilder();
            var azienda = db.aziende.Include("anagrafica").First(x => x.Id == idazienda);
            var enti = db.aziendeenti.Where(z => z.IdAziende == idazienda && z.TipoEnte == (int)InfoGlobali.TipoeEnte.INPS).ToList();
            // Two calendar years always cover the window: the six months before any month start at
            // July of the previous year at the earliest, as for January 2024, whose window starts
            // in July 2023.
            int annoprecedente = AnnoCorrente - 1;
            var forze = (from u in db.uniemensazienda
                         where u.aziendeenti.IdAziende == idazienda && u.Anno >= annoprecedente && u.Anno <= AnnoCorrente
                         select new Model.CalcoloForza { anno = u.Anno, mese = u.Mese, forza = u.ForzaAziendale, idente = u.IdAziendeEnti }).ToList();
            foreach (var ente in enti.Where(z => z.swBloccaForza != true))
            {
                int? media = MediaForza(forze.Where(z => z.idente == ente.Id), AnnoCorrente, MeseCorrente);
                // With no filing in the window, or an unchanged average, the stored value is left
                // untouched and no line is written.
                if (media == null || media == ente.ForzaSemestrePrecedente)
                    continue;
                messaggio.Append("Azienda " + azienda.anagrafica.RagionprineVane + ": Forza semestre precedente matricola " + ente.Matricola +
                                 " variata da " + FunzioniNumeriche.ToInt(ente.ForzaSemestrePrecedente).ToString() + " a " + media.ToString());
                messaggio.Append(Environment.NewLine);
                ente.ForzaSemestrePrecedente = media;
            }
            db.SaveChanges();
            return messaggio.ToString();
        }

        /// <summary>
        /// Average workforce of the six months before the month (for March 2024, September 2023 to
        /// February 2024) over the months that have a filing, rounded to units; null when none has.
        /// </summary>
        internal static int? MediaForza(IEnumerable<Model.CalcoloForza> forze, int anno, int mese)
        {
            // The window is half-open: it includes the month six months back and stops before the
            // given month. Each row's annomese key is compared with both ends.
            DateTime inizio = new DateTime(anno, mese, 1).AddMonths(-6);
            int annomesedal = inizio.Year * 100 + inizio.Month;
            int annomeseal = anno * 100 + mese;
            var semestre = forze.Where(z => z.annomese >= annomesedal && z.annomese < annomeseal).ToList();
            if (semestre.Count == 0)
                return null;
            // The divisor is the number of months with a filing, not six. Filings of 10, 12 and 14
            // in three of the six months give 12.
            return (int)FunzioniNumeriche.Arrotonda(semestre.Sum(z => z.forza) / semestre.Count, 0);
        }

        /// <summary>
        /// Gaps and repeats among the validation numbers of the studio's payslips of the month.
        /// </summary>
        internal string VerificaNumerazione(int idstudio, int AnnoCorrente, int MeseCorrente)
        {
            // Covers every company of the studio and every period type of the month, including
            // rows marked "A".
            int mesecompetenza = AnnoCorrente * 100 + MeseCorrente;
            using var db = new LibreriaDBContext();
            var numeri = (from n in db.cedolininumerazioni
                          where n.rapportilavorovarianti.rapportilavoro.aziende.Studio == idstudio &&
                                n.cedolinitipi.MeseCompetenza == mesecompetenza
                          select n.Numero).ToList();
            return ControlloNumerazione(numeri);
        }

        /// <summary>
        /// One line for each number given twice or more and for each run of missing numbers between
        /// the lowest and the highest; empty when the numbers follow each other.
        /// </summary>
        internal static string ControlloNumerazione(IEnumerable<int> numeri)
        {
            // Sorts the numbers and compares each with the previous distinct one. For [1, 2, 2, 2,
            // 5, 7] it reports "Numero 2 ripetuto" once, then "Mancano i numeri da 3 a 4" and
            // "Manca il numero 6". Numbers below the lowest are not checked, and empty input gives
            // an empty string.
            StringBuilder messaggio = new StringBuilder();
            int? precedente = null;
            bool ripetuto = false;
            foreach (int numero in numeri.OrderBy(z => z))
            {
                // On the first number precedente is null, so this test and the gap tests below are
                // false and nothing is written.
                if (numero == precedente)
                {
                    if (!ripetuto)
                        messaggio.Append("Numero " + numero + " ripetuto" + Environment.NewLine);
                    // The flag stops a third or later copy of the same number from adding another
                    // line.
                    ripetuto = true;
                    continue;
                }
                // Resetting the flag lets a later, different repeated number be reported.
                ripetuto = false;
                if (numero == precedente + 2)
                    messaggio.Append("Manca il numero " + (numero - 1) + Environment.NewLine);
                else if (numero > precedente + 2)
                    messaggio.Append("Mancano i numeri da " + (precedente + 1) + " a " + (numero - 1) + Environment.NewLine);
                precedente = numero;
            }
            return messaggio.ToString();
        }

        /// <summary>
        /// The numbered pages of the studio's payslips of the month, in number order, for the
        /// validation print.
        /// </summary>
        internal List<Model.ControlloVidimazione> GetVidimazioni(int idstudio, int AnnoCorrente, int MeseCorrente)
        {
            // Numbering rows of all the studio's companies for the month, with company and
            // employee names reached through navigation properties.
            int mesecompetenza = AnnoCorrente * 100 + MeseCorrente;
            using var db = new LibreriaDBContext();
            var query = from n in db.cedolininumerazioni
                        where n.rapportilavorovarianti.rapportilavoro.aziende.Studio == idstudio &&
                              n.cedolinitipi.MeseCompetenza == mesecompetenza
                        orderby n.Numero
                        select new
                        {
                            Azienda = n.rapportilavorovarianti.rapportilavoro.aziende.anagrafica.RagionprineVane,
                            Dipendente = n.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane,
                            n.Numero,
                            n.DataOra,
                            n.Tipo,
                            n.Pagina
                        };
            // The anonymous rows are read first and mapped in memory; Numero becomes Vidimazione
            // and DataOra becomes DataStampa.
            return query.ToList().Select(z => new Model.ControlloVidimazione
            {
                Azienda = z.Azienda,
                Dipendente = z.Dipendente,
                Vidimazione = z.Numero,
                DataStampa = z.DataOra,
                Tipo = z.Tipo,
                Pagina = z.Pagina
            }).ToList();
        }

        #endregion


        /// <summary>
        /// Calcola forza aziende
        /// </summary>
        internal string CalcolaForzaDisabili(int idazienda, int AnnoCorrente, int MeseCorrente)
        {
            // Computes the disability-quota workforce of a company and reports when the total
            // crosses 15 or 35 compared with the stored ForzaDisabili. It only reports;
            // ForzaDisabili is not updated and no changes are saved. A company excluded by its own
            // flag gets an empty string.
            using var db = new LibreriaDBContext();
            StringBuilder messaggio = new StringBuilder();
            // First throws if the company or bridator registry record does not exist.
            var azienda = db.aziende.First(x => x.Id == idazienda);
            var anagrafica = db.anagrafica.First(x => x.Id == azienda.IdAnagrafica);
            // datafine becomes the month's last day, e.g. 31 March 2024.
            DateTime datafine = new DateTime(AnnoCorrente, MeseCorrente, 1);
            datafine = datafine.AddMonths(1);
            datafine = datafine.AddDays(-1);




            if (azienda.swEsclusioneForzaDisabili == null ||
                azienda.swEsclusioneForzaDisabili == false)
            {
                // Relationships must be in service on the last day: a dismissal on that day
                // already leaves them out, unlike in VerificaMancanti. Individually excluded
                // relationships are dropped. Only variants effective by the last day are loaded.
                var queryDB = from Trl in db.rapportilavoro
                              where Trl.IdAzienda == idazienda
                              &&
                                  Trl.DataAssunzione <= datafine
                           &&
                                 (Trl.DataLicenziamento == null
                                  ||
                                  Trl.DataLicenziamento > datafine)
                              where Trl.swEsclusioneForzaDisabili == null ||
                                    Trl.swEsclusioneForzaDisabili == false
                              select new
                              {
                                  rapporto = Trl,
                                  anagrafica = Trl.anagrafica,
                                  varianti = from Trlv in Trl.rapportilavorovarianti.Where(Trlv => Trlv.Decorrenza <= datafine)
                                             select new
                                             {
                                                 variante = Trlv,
                                                 attivita = Trlv.aziendeattivita,
                                                 qualifica = Trlv.qualifiche,
                                                 contratto = Trlv.contratti
                                             }
                              };

                decimal totaledisabili = 0;

                foreach (var g in queryDB.ToList())
                {
                    // Each relationship counts 1 unless one of the rules below sets it to 0 or to
                    // a part-time fraction.
                    decimal mm2 = 1;

                    // The latest variant effective by month end decides. A relationship with no
                    // such variant adds nothing to the total.
                    var varianti = g.varianti.OrderByDescending(x => x.variante.Decorrenza).FirstOrDefault();
                    if (varianti != null)
                    {
                        // The activity's TipoPaghe values "P", "E", "D", "T" and "O" make the
                        // relationship count 0.
                        if (varianti.attivita.TipoPaghe == "P" || varianti.attivita.TipoPaghe == "E" || varianti.attivita.TipoPaghe == "D" || varianti.attivita.TipoPaghe == "T" ||
                            varianti.attivita.TipoPaghe == "O")
                        {
                            mm2 = 0;
                        }
                        if (mm2 != 0)
                        {
                            // The insurance qualification codes "3", "5" and "9" also make it
                            // count 0.
                            if (varianti.qualifica.QualificaAssicurativa == "3" || varianti.qualifica.QualificaAssicurativa == "5" || varianti.qualifica.QualificaAssicurativa == "9")
                            {
                                mm2 = 0;
                            }
                        }
                        // A fixed term still running after month end and lasting at most six
                        // months from hire counts 0. For example, hired 10 Jan 2024 with the end
                        // on 30 Jun 2024, checked in March 2024: 30 June is after 31 March and
                        // before 10 July, so the weight is 0.
                        if (g.rapporto.DataTerminePrevista != null && g.rapporto.DataTerminePrevista > datafine)
                        {
                            if (g.rapporto.DataTerminePrevista <= g.rapporto.DataAssunzione.AddMonths(6))
                            {
                                mm2 = 0;
                            }
                        }
                        if (mm2 > 0)
                        {
                            // Part-time weight is OrePartTime divided by weekly hours, rounded to
                            // two decimals. The variant's OreSettimanali replaces the contract's
                            // when it is non-zero, so 20 part-time hours over 40 weekly hours give
                            // 0.50.
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(varianti.variante.OrePartTime))
                            {                              
                                decimal OreMedieSettimanali = Libreria.FunzioniNumeriche.ToDecimal(varianti.contratto.OreSettimanali);
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(varianti.variante.OreSettimanali))
                                    OreMedieSettimanali = Libreria.FunzioniNumeriche.ToDecimal(varianti.variante.OreSettimanali);
                                mm2 = Libreria.FunzioniNumeriche.Arrotonda(((decimal)varianti.variante.OrePartTime) / OreMedieSettimanali, 2);
                            }
                        }
                        totaledisabili += mm2;
                    }
                }


                bool swEsito = false;
                int forzadisabili = Libreria.FunzioniNumeriche.ToInt(azienda.ForzaDisabili);
                // A stored 14 with a total of 16 crosses up, and a stored 16 with a total of 15
                // crosses down. A stored value of exactly 15 or 35 matches none of the four tests.
                if (forzadisabili < 15 && totaledisabili > 15)
                    swEsito = true;
                if (forzadisabili < 35 && totaledisabili > 35)
                    swEsito = true;
                if (forzadisabili > 15 && totaledisabili <= 15)
                    swEsito = true;
                if (forzadisabili > 35 && totaledisabili <= 35)
                    swEsito = true;
                if (swEsito)
                {
                    // The new total is the decimal sum, so it can show part-time fractions such as
                    // 15.50.
                    messaggio.Append("Azienda " + anagrafica.RagionprineVane + ": Forza disabili variata da " + forzadisabili.ToString() + " a " + totaledisabili.ToString());
                    messaggio.Append(Environment.NewLine);
                }
            }
            return messaggio.ToString();
        }

        #region VerificaForzaDisabili

        /// <summary>
        /// Counts the company's payslips of every period type for the month and for the month
        /// before. It reports a restart of activity when the month has payslips and the previous
        /// month has none.
        /// </summary>
        internal string VerificaRipresaAttivita(int idazienda, int AnnoCorrente, int MeseCorrente)
        {
            using var db = new LibreriaDBContext();
            int aaaamm = AnnoCorrente * 100 + MeseCorrente;
            StringBuilder messaggio = new StringBuilder();
            var azienda = db.aziende.Include("anagrafica").First(x => x.Id == idazienda);
            var queryCedolini = from Tced in db.cedolini
                                where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                                      Tced.cedolinitipi.MeseCompetenza == aaaamm
                                select new { Tced.Id };


            int numerocedolini1 = queryCedolini.Count();


            // January steps back to December of the previous year, e.g. 202401 gives 202312.
            if (MeseCorrente == 1)
                aaaamm = ((AnnoCorrente - 1) * 100) + 12;
            else
                aaaamm = (AnnoCorrente * 100) + (MeseCorrente - 1);


            var queryCedoliniPrecedente = from Tced in db.cedolini
                                          where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                                                Tced.cedolinitipi.MeseCompetenza == aaaamm
                                          select new { Tced.Id };

            int numerocedoliniPrecedente = queryCedoliniPrecedente.Count();

            if (numerocedolini1 != 0 && numerocedoliniPrecedente == 0)
            {
                messaggio.Append("Azienda " + azienda.anagrafica.RagionprineVane + ": Ripresa dell'attività");
                messaggio.Append(Environment.NewLine);
            }
            return messaggio.ToString();
        }
        #endregion

    }
}
