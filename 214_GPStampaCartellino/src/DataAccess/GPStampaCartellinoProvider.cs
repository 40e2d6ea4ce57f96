/*
 * Reads companies, activities, employees and cost centres for the selection lists, and builds one
 * time card per employment relation for a chosen month. The constructor caches presence codes,
 * levels, cost centres, INAIL positions and each activity's GiornoPatrono, and reads the hour
 * format from the general dgpresenze row; CaricaCartellinoTampone relies on these caches and on
 * that format. For each relation it picks the variant in force and applies the activity and cost
 * centre filters. CompilaGiorni then fills the day fields and period totals by property name
 * through reflection. Hours are written either as hours with minutes after the point or as decimal
 * hours, chosen by decimalistampa.
 */
using GPStampaCartellino.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Printing;
using static LibreriaPaghe.Varie;

namespace GPStampaCartellino.DataAccess
{
    /// <summary>
    /// Every query opens and disposes its own LibreriaDBContext; only the lookup lists filled in
    /// the constructor last across calls.
    /// </summary>
    public class GPStampaCartellinoProvider
    {
        /// <summary>
        /// Divisor applied to minutes. With 100, 7h30 is written 7.30 and SommaOre carries every 60
        /// minutes into the hour. With 60, 7h30 is written 7.50 as decimal hours.
        /// </summary>
        private decimal decimalistampa { get; set; }
        /// <summary>
        /// Id, Codice and Descrizione of each presence code, looked up by the IdPresenzeCodici of
        /// each daily detail row.
        /// </summary>
        ObservableCollection<GPStampaCartellino.Model.Presenzecodici> listapresenzecodici = new ObservableCollection<GPStampaCartellino.Model.Presenzecodici>();
        ObservableCollection<Tabelle> listalivelli = new ObservableCollection<Tabelle>();
        ObservableCollection<Tabelle> listacentricosto = new ObservableCollection<Tabelle>();
        ObservableCollection<Tabelle> listaposizioniinail = new ObservableCollection<Tabelle>();
        /// <summary>
        /// Id is the activity id and IdTabella the GiornoPatrono of its site, used to pick the
        /// patrono passed to GiornoFestivo.
        /// </summary>
        ObservableCollection<Tabelle> listaaziendeattivitasedi = new ObservableCollection<Tabelle>();

        public GPStampaCartellinoProvider()
        {
            listapresenzecodici = GestioneDB.CaricaDati<GPStampaCartellino.Model.Presenzecodici, Libreria.Model.presenzecodici>();

            decimalistampa = 100;
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // The row with no IdRapportiLavoro holds the general setting. When there is no
                // such row or its flag is not true, the divisor stays 100.
                dgpresenze Tdgpresenze = (from z in dbcontext.dgpresenze where z.IdRapportiLavoro == null select z).FirstOrDefault();
                if (Tdgpresenze != null && Tdgpresenze.swStatisticheDecimali == true)
                    decimalistampa = 60;
            }

            // Cached so that CaricaCartellinoTampone can resolve the variant's IdLivello and
            // IdCentroCosto to Descrizione without further queries.
            listalivelli = GestioneDB.CaricaDati<Tabelle, Libreria.Model.livelli>();
            listacentricosto = GestioneDB.CaricaDati<Tabelle, Libreria.Model.centricosto>();
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                foreach (aziendeinailposizioni record in dbcontext.aziendeinailposizioni)
                {
                    Tabelle inail = new Tabelle();
                    inail.Id = record.Id;
                    // The position is shown as Numero and ControCodice joined by a slash, e.g.
                    // Numero 123 with ControCodice 45 gives "123/45".
                    inail.Descrizione = (record.Numero).ToString() + "/" + record.ControCodice;
                    listaposizioniinail.Add(inail);
                }
            }
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Include loads each activity's site. IdTabella is set only when the site exists
                // and its GiornoPatrono is neither null nor zero; otherwise it keeps its default.
                foreach (aziendeattivita record in dbcontext.aziendeattivita.Include("aziendesedi"))
                {
                    Tabelle tab = new Tabelle();
                    tab.Id = record.Id;
                    if (record.aziendesedi != null)
                        if (!record.aziendesedi.GiornoPatrono.IsNullOrZero())
                            tab.IdTabella = (int)record.aziendesedi.GiornoPatrono;
                    listaaziendeattivitasedi.Add(tab);
                }
            }
        }

        public ObservableCollection<Model.Aziende> CaricaAziende()
        {
            ObservableCollection<Model.Aziende> Lista = new ObservableCollection<Model.Aziende>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                var queryframework = dbcontext.aziende.Include("anagrafica")
                    .Select(c => new Model.Aziende
                    {
                        Id = c.Id,
                        Codice = c.Codice,
                        RagionprineVane = c.anagrafica.RagionprineVane,
                        CodiceFiscale = c.anagrafica.CodiceFiscale,
                        Indirizzo = c.anagrafica.IndirizzoLegale,
                        Localita = c.anagrafica.LocalitaLegale,
                    });

                foreach (var z in queryframework)
                {
                    Model.Aziende record = new Model.Aziende();
                    // Each projected row is copied into a new Model.Aziende with CopiaProprieta
                    // before it is added.
                    GestioneDB.CopiaProprieta(z, record);
                    Lista.Add(record);
                }
            }

            return Lista;
        }

        public ObservableCollection<Model.AziendeAttivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Model.AziendeAttivita> Lista = new ObservableCollection<Model.AziendeAttivita>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Only the activities of the given company, in the order the database returns
                // them.
                var queryframework = dbcontext.aziendeattivita.Where(c => c.IdAziende == idazienda).Select(c => new Model.AziendeAttivita()
                {
                    Id = c.Id,
                    Codice = c.Codice,
                    Descrizione = c.Descrizione,
                });
                foreach (var z in queryframework)
                {
                    Model.AziendeAttivita record = new Model.AziendeAttivita();
                    GestioneDB.CopiaProprieta(z, record);
                    Lista.Add(record);
                }
            }

            return Lista;
        }

        public ObservableCollection<Model.Dipendenti> CaricaDipendentiLista(Model.GPStampaCartellino TGPStampaCartellino)
        {
            var queryframework = (from z in new ObservableCollection<Model.Dipendenti>() select z).ToList();
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Lists relations that have a presence identifier, belong to the chosen company
                // and were not dismissed before the first of the month; the hire date is not
                // tested here.
                DateTime iniziomese = new DateTime(TGPStampaCartellino.AnnoCorrente, TGPStampaCartellino.MeseCorrente, 1);
                DateTime datafinemese = new DateTime(TGPStampaCartellino.AnnoCorrente, TGPStampaCartellino.MeseCorrente, 1);
                datafinemese = datafinemese.AddMonths(1);
                datafinemese = datafinemese.AddDays(-1);

                var Trl = dbcontext.rapportilavoro; var Tana = dbcontext.anagrafica;
                queryframework = (from TR in Trl
                                  join Ta in Tana on TR.IdAnagrafica equals Ta.Id
                                  where (TR.IdentificativoPresenze != null)
                                  && (TR.DataLicenziamento == null || TR.DataLicenziamento >= iniziomese)
                                  && TR.IdAzienda == TGPStampaCartellino.Azienda.Id
                                  select new Dipendenti
                                  {
                                      IdRapportoLavoro = TR.Id,
                                      ProgressivoAssunzione = TR.ProgressivoAssunzione,
                                      RagionprineVane = Ta.RagionprineVane
                                  }).Distinct().ToList();
            }

            // Sorted by name in memory, after Distinct has removed duplicate rows.
            ObservableCollection<Model.Dipendenti> Listadip = new ObservableCollection<Model.Dipendenti>(queryframework.OrderBy(z => z.RagionprineVane));
            return Listadip;
        }

        public ObservableCollection<Tabelle> CaricaCentriCosto()
        {
            ObservableCollection<Tabelle> Lista = new ObservableCollection<Tabelle>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                foreach (var record in dbcontext.centricosto)
                {
                    Tabelle TabellaRecord = new Tabelle();
                    TabellaRecord.Id = record.Id;
                    TabellaRecord.Descrizione = record.Descrizione;
                    Lista.Add(TabellaRecord);
                }

                // Sorted by Descrizione once all cost centres are read.
                var query = Lista.OrderBy(z => z.Descrizione);
                Lista = new ObservableCollection<Tabelle>(query);
            }

            return Lista;
        }

        /// <summary>
        /// One time card a employee with a presence identifier, in the chosen company, activity,
        /// cost centre and employee (each filter only when chosen), for the chosen month: the
        /// registry and the terms of the variant in force, the daily stamps and hours of
        /// gpdatigiornalieri and their period totals.
        /// </summary>
        public ObservableCollection<CartellinoTampone> CaricaCartellinoTampone(Model.GPStampaCartellino TGPStampaCartellino)
        {
            ObservableCollection<CartellinoTampone> Lista = new ObservableCollection<CartellinoTampone>();
            DateTime iniziomese = new DateTime(TGPStampaCartellino.AnnoCorrente, TGPStampaCartellino.MeseCorrente, 1);
            // The first of the next month minus one day gives the last day of this month, 28 or 29
            // for February.
            DateTime finemese = iniziomese.AddMonths(1).AddDays(-1);

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // A relation is kept when it overlaps the month: hired by the last day and not
                // dismissed before the first.
                var query = dbcontext.rapportilavoro.Include(z => z.anagrafica)
                    .Where(z => z.IdAzienda == TGPStampaCartellino.Azienda.Id && z.IdentificativoPresenze != null
                        && z.DataAssunzione <= finemese && (z.DataLicenziamento == null || z.DataLicenziamento >= iniziomese));
                // A null Dipendente means every employee of the company.
                if (TGPStampaCartellino.Dipendente != null)
                    query = query.Where(z => z.Id == TGPStampaCartellino.Dipendente.IdRapportoLavoro);

                foreach (rapportilavoro rl in query.ToList())
                {
                    // The variant in force is the one with the latest Decorrenza among those
                    // overlapping the month. A variant starting mid-month therefore wins over one
                    // that ends that month.
                    rapportilavorovarianti variante = dbcontext.rapportilavorovarianti
                        .Where(z => z.IdRapportoLavoro == rl.Id && z.Decorrenza <= finemese && (z.DataFine == null || z.DataFine >= iniziomese))
                        .OrderByDescending(z => z.Decorrenza).FirstOrDefault();
                    // When an activity or a cost centre is chosen, a relation with no variant, or
                    // whose variant has another id, gets no card.
                    if (TGPStampaCartellino.AziendeAttivita != null && (variante == null || variante.IdAziendeAttivita != TGPStampaCartellino.AziendeAttivita.Id))
                        continue;
                    if (TGPStampaCartellino.CentroCosto != null && (variante == null || variante.IdCentroCosto != TGPStampaCartellino.CentroCosto.Id))
                        continue;

                    // RigaStato shows the name being processed and is cleared to empty once the
                    // loop ends.
                    TGPStampaCartellino.RigaStato = rl.anagrafica?.RagionprineVane;
                    // Periodo uses the Italian culture explicitly, so the month name does not
                    // depend on the machine settings.
                    CartellinoTampone ct = new CartellinoTampone
                    {
                        IdRapportoLavoro = rl.Id,
                        RagionprineVaneAzienda = TGPStampaCartellino.Azienda.RagionprineVane,
                        Indirizzo = TGPStampaCartellino.Azienda.Indirizzo,
                        Localita = TGPStampaCartellino.Azienda.Localita,
                        CodiceFiscale = TGPStampaCartellino.Azienda.CodiceFiscale,
                        Periodo = iniziomese.ToString("MMMM yyyy", new System.Globalization.CultureInfo("it-IT")).ToUpper(),
                        RagionprineVaneDipendente = rl.anagrafica?.RagionprineVane,
                        CodiceFiscaleDipendente = rl.anagrafica?.CodiceFiscale,
                        Matricola = rl.ProgressivoAssunzione,
                        CodiceDipendente = rl.IdentificativoPresenze.ToString(),
                        DataAssunzione = rl.DataAssunzione,
                        DataLicenziamento = rl.DataLicenziamento,
                    };
                    int? patrono = null;
                    if (variante != null)
                    {
                        ct.Mansioni = variante.Mansioni;
                        // An id missing from the cached lists leaves that field null.
                        ct.Livello = listalivelli.FirstOrDefault(z => z.Id == variante.IdLivello)?.Descrizione;
                        ct.DescrizioneCentroCosto = listacentricosto.FirstOrDefault(z => z.Id == variante.IdCentroCosto)?.Descrizione;
                        ct.NumeroPosizione = listaposizioniinail.FirstOrDefault(z => z.Id == variante.IdPosizioneInail)?.Descrizione;
                        // A missing activity or a site without a patron day yields 0, which leaves
                        // patrono null.
                        int giornopatrono = listaaziendeattivitasedi.FirstOrDefault(z => z.Id == variante.IdAziendeAttivita)?.IdTabella ?? 0;
                        if (giornopatrono != 0) patrono = giornopatrono;
                    }

                    // Only the rows of this month, with their detail rows loaded, for
                    // CompilaGiorni to match by date.
                    var giorni = dbcontext.gpdatigiornalieri.Include(z => z.gpdatigiornalieridettaglio)
                        .Where(z => z.IdRapportiLavoro == rl.Id && z.DataOdierna >= iniziomese && z.DataOdierna <= finemese).ToList();
                    CompilaGiorni(ct, iniziomese, patrono, giorni);
                    Lista.Add(ct);
                }
            }

            TGPStampaCartellino.RigaStato = string.Empty;
            // Cards are ordered by employee name when swOrdineDipendenti is set, otherwise by
            // Matricola.
            if (TGPStampaCartellino.swOrdineDipendenti)
                return new ObservableCollection<CartellinoTampone>(Lista.OrderBy(z => z.RagionprineVaneDipendente));
            return new ObservableCollection<CartellinoTampone>(Lista.OrderBy(z => z.Matricola));
        }

        /// <summary>
        /// Fills the 31 day blocks of the month that starts on iniziomese: the day and its
        /// weekday, holidays and Sundays marked, the two stamp pairs, ordinary hours and every
        /// kind of overtime, up to three absence codes (Tipo G) and four premium codes (Tipo M),
        /// and adds them all to the period totals.
        /// </summary>
        void CompilaGiorni(CartellinoTampone ct, DateTime iniziomese, int? patrono, System.Collections.Generic.IEnumerable<gpdatigiornalieri> giorni)
        {
            System.Globalization.CultureInfo it = new System.Globalization.CultureInfo("it-IT");
            // The loop stops when the month changes, so fields for days the month lacks (30 and 31
            // in February) are never set.
            for (DateTime data = iniziomese; data.Month == iniziomese.Month; data = data.AddDays(1))
            {
                // The two-digit day is the property suffix. Day 5 sets Giorno05 to "05" followed
                // by the Italian abbreviated weekday.
                string gg = data.Day.ToString("00");
                Imposta(ct, "Giorno" + gg, gg + " " + data.ToString("ddd", it));
                Imposta(ct, "swDomenica" + gg, data.DayOfWeek == DayOfWeek.Sunday || GiornoFestivo(data, patrono));

                // A day without a daily row keeps only its label and holiday mark.
                gpdatigiornalieri dg = giorni.FirstOrDefault(z => z.DataOdierna.Date == data);
                if (dg == null)
                    continue;
                Imposta(ct, "Entrata1_" + gg, Orario(dg.OraIngressoTimbratura1));
                Imposta(ct, "Uscita1_" + gg, Orario(dg.OraUscitaTimbratura1));
                Imposta(ct, "Entrata2_" + gg, Orario(dg.OraIngressoTimbratura2));
                Imposta(ct, "Uscita2_" + gg, Orario(dg.OraUscitaTimbratura2));

                // The daily value and the running total both use decimalistampa, so they share one
                // format.
                Imposta(ct, "OreOrdinarie_" + gg, ConvertiOre(dg.OreLavorate));
                ct.TotaleOrdinarie = SommaOre(ct.TotaleOrdinarie, dg.OreLavorate);
                // Stays null when all eight overtime kinds are null or zero, leaving the day's
                // overtime field unset.
                decimal? straordinario = null;
                foreach (TimeSpan? ore in new[] { dg.OreStraordinario, dg.OreStraordinarioSuccessivo, dg.OreStraordinarioFestive,
                    dg.OreStraordinarioFestiveNotturno, dg.OreStraordinarioNotturno, dg.OreStraordinarioNotturnoSuccessivo,
                    dg.OreStraordinarioSabato, dg.OreStraordinarioSabatoSuccessivo })
                {
                    straordinario = SommaOre(straordinario, ore);
                    ct.TotaleStraordinarie = SommaOre(ct.TotaleStraordinarie, ore);
                }
                // The number is written with a point, whatever the current culture's decimal
                // separator.
                if (straordinario != null)
                    Imposta(ct, "OreStraordinarie_" + gg, ((decimal)straordinario).ToString("0.00").Replace(",", "."));

                int g = 0, m = 0;
                foreach (gpdatigiornalieridettaglio det in dg.gpdatigiornalieridettaglio)
                {
                    Presenzecodici pc = listapresenzecodici.FirstOrDefault(z => z.Id == det.IdPresenzeCodici);
                    // A detail whose code is not cached is left out of the day fields and the
                    // totals.
                    if (pc == null)
                        continue;
                    // Any Tipo other than "G" is treated as a premium code.
                    string tipo = det.Tipo == "G" ? "Giustificativo" : "Maggiorazione";
                    AggiungiGiustificativiMaggiorazioni(ct, pc, tipo == "Giustificativo" ? "Giustificativi" : "Maggiorazioni", det.Ore);
                    // The day holds three absence and four premium codes; the rest count in the totals only.
                    int n = det.Tipo == "G" ? ++g : ++m;
                    // The counter rises before this test, so, for example, a fourth "G" row on one
                    // day still counts in the totals but gets no day slot.
                    if (n > (det.Tipo == "G" ? 3 : 4))
                        continue;
                    Imposta(ct, "Codice" + tipo + n + "_" + gg, pc.Codice);
                    Imposta(ct, "Quantita" + tipo + n + "_" + gg, ConvertiOre(det.Ore));
                }
            }
        }

        static void Imposta(CartellinoTampone ct, string nome, object valore)
        {
            // The property name must exist and accept the value's type. GetProperty returns null
            // for an unknown name, so SetValue throws a NullReferenceException; a value of the
            // wrong type makes SetValue throw an ArgumentException.
            ct.GetType().GetProperty(nome).SetValue(ct, valore, null);
        }

        static string Orario(TimeSpan? ora)
        {
            // A null or zero time gives null, so the stamp cell stays empty. Only the hours
            // component is printed, so whole days are dropped.
            return ora.IsNullOrZero() ? null : ((TimeSpan)ora).ToString(@"hh\:mm");
        }

        void AggiungiGiustificativiMaggiorazioni(CartellinoTampone ct, Presenzecodici pc, string tipo, TimeSpan ore)
        {
            // Each kind has total slots 01 to 15.
            for (int i = 1; i < 16; i++)
            {
                string codice = (string)ct.GetType().GetProperty("TotaleCodice" + tipo + i.ToString("00")).GetValue(ct, null);
                decimal? totaleore = null;
                // Slots are filled in order, so a code reuses the slot it already has and
                // otherwise takes the first empty one. When all 15 slots hold other codes, the
                // hours are not recorded.
                if (string.IsNullOrEmpty(codice) || codice == pc.Codice)
                {
                    ct.GetType().GetProperty("TotaleCodice" + tipo + i.ToString("00")).SetValue(ct, pc.Codice, null);
                    // The description is written again on every match, so the slot keeps the
                    // latest Descrizione.
                    ct.GetType().GetProperty("TotaleDescrizione" + tipo + i.ToString("00")).SetValue(ct, pc.Descrizione, null);
                    totaleore = (decimal?)ct.GetType().GetProperty("TotaleQuantita" + tipo + i.ToString("00")).GetValue(ct, null);
                    totaleore = SommaOre(totaleore, ore);
                    ct.GetType().GetProperty("TotaleQuantita" + tipo + i.ToString("00")).SetValue(ct, totaleore, null);
                    break;
                }
            }
        }

        string ConvertiOre(TimeSpan? origine)
        {
            decimal? ore = null;
            // A null or zero duration gives an empty string.
            if (!origine.IsNullOrZero())
            {
                if (ore == null)
                    ore = 0;
                decimal minuti = 0;
                TimeSpan time = (TimeSpan)origine;
                // Hours excludes whole days, and minutes are divided by decimalistampa and rounded
                // to two places. For example, 7h20 gives 7.20 with 100 and 7 + 0.33 = 7.33 with
                // 60.
                decimal totaleore = time.Hours;
                if (time.Minutes != 0)
                    totaleore += Math.Round(time.Minutes / (decimal)decimalistampa, 2);

                if (decimalistampa == 100)
                {
                    if (((decimal)(((decimal)ore - (int)ore) + ((decimal)totaleore - (int)totaleore))) > (decimal)0.60)
                        totaleore += (decimal)0.40;
                }
                ore = (decimal)totaleore;
            }
            if (ore == null) return string.Empty;
            // The culture-dependent comma is replaced so the output always uses a point.
            return ((decimal)ore).ToString("0.00").Replace(",", ".");
        }

        /// <summary>
        /// Adds a duration to a running total in the decimalistampa format. A null or zero duration
        /// returns the total unchanged, so a total stays null until the first non-zero value.
        /// </summary>
        decimal? SommaOre(decimal? destinazione, TimeSpan? origine)
        {
            if (!origine.IsNullOrZero())
            {
                if (destinazione == null)
                    destinazione = 0;
                TimeSpan time = (TimeSpan)origine;
                decimal totaleore = time.Hours;
                if (time.Minutes != 0)
                    totaleore += Math.Round(time.Minutes / (decimal)decimalistampa, 2);

                if (decimalistampa == 100)
                {
                    // With divisor 100 the fractions hold minutes, so a sum above 0.60 carries an
                    // hour. For 7.45 plus 0h30, 0.45 + 0.30 = 0.75 > 0.60, so 0.30 becomes 0.70
                    // and the total 8.15 (7h45 + 30m = 8h15).
                    if (((decimal)(((decimal)destinazione - (int)destinazione) + ((decimal)totaleore - (int)totaleore))) > (decimal)0.60)
                        totaleore += (decimal)0.40;
                }
                destinazione += totaleore;

                // A fraction of exactly 0.60 is not carried above, so ControlloOra finishes the
                // carry.
                if (decimalistampa == 100)
                    ControlloOra(ref destinazione);
            }
            return destinazione;
        }

        /// <summary>
        /// Keeps the fraction of a total in divisor-100 format below 0.60 by carrying into the
        /// hour.
        /// </summary>
        void ControlloOra(ref decimal? destinazione)
        {
            decimal ora;
            // For example, 7.60 becomes 8.
            if (destinazione - (int)destinazione == 0.60m)
                destinazione = (int)destinazione + 1;
            ora = (decimal)((decimal)destinazione - (int)destinazione) * 100;
            if (ora >= 60)
            {
                // For example, 7.75 gives ora 75 and then 1.15, so the total becomes 8.15.
                ora = 1 + (ora - 60) / 100;
                destinazione = Math.Round((int)destinazione + ora, 2);
            }
        }
    }
}
