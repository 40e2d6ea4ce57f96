using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Libreria.Model;
using Libreria;
using Libreria.DataContext;
using LibreriaPaghe;
using Presenze.Model;
using Newtonsoft.Json;
using Microsoft.EntityFrameworkCore;

namespace Presenze.DataAccess
{
    public partial class PresenzeProvider
    {
        /// <summary>
        /// Builds the month's sheet: one Presenze per day from datainiziomese.Day to
        /// datafinemese.Day, both in the same month, returned ordered by date. Stored rows are
        /// merged with absence justifications and payroll events, and any day without a stored row
        /// is generated.
        /// </summary>
        private ObservableCollection<Presenze.Model.Presenze> CaricaPresenze(IQueryable<presenze> listapresenze, Dipendenti dipendente, DateTime datainiziomese, DateTime datafinemese)
        {
            ObservableCollection<Presenze.Model.Presenze> LPresenze = new ObservableCollection<Presenze.Model.Presenze>();
            ObservableCollection<Presenze.Model.GiustificativiAssenze> LGiustificativi = new ObservableCollection<Presenze.Model.GiustificativiAssenze>();

            using (LibreriaDBContext ent = new LibreriaDBContext())
            {
                // Rows with no IdCodicePresenza are the day headers, with hours and a code list.
                // They are loaded first so that the code rows in the next loop can find their day.
                foreach (presenze record in listapresenze.Where(z => z.IdCodicePresenza == null))
                {
                    Presenze.Model.Presenze presenza = new Presenze.Model.Presenze();
                    presenza.Id = record.Id;
                    presenza.IdRapportiLavoro = record.IdRapportiLavoro;
                    presenza.IdCedolini = record.IdCedolini;
                    presenza.Data = record.Data;
                    presenza.Giorno = InfoGlobali.GiornoSettimana(presenza.Data, true)?.ToString() + presenza.Data.Day.ToString("00");
                    presenza.Valore = record.Valore;
                    presenza.ValoreAppoggio = record.Valore;
                    // One rapportilavoro query per stored day. If no rapportilavoro matches, the
                    // .TipoPresenze access throws.
                    presenza.TipoPresenze = ent.rapportilavoro.FirstOrDefault(x => x.Id == record.IdRapportiLavoro).TipoPresenze;

                    // A stored ValoreAppoggio overrides the copy of Valore set above. When it is
                    // null, ValoreAppoggio keeps the day's Valore.
                    if (record.ValoreAppoggio != null)
                        presenza.ValoreAppoggio = record.ValoreAppoggio.Value;
                    presenza.PresenzeGestioneCodici = new ObservableCollection<Presenze.Model.PresenzeGestioneCodici>();
                    LPresenze.Add(presenza);
                }

                // Code rows attach to the header with the same IdRapportiLavoro and Data. A code
                // row whose header is missing is dropped without notice.
                foreach (presenze record in listapresenze.Where(z => z.IdCodicePresenza != null))
                {
                    Presenze.Model.PresenzeGestioneCodici codice = new Presenze.Model.PresenzeGestioneCodici();
                    codice.Id = record.Id;
                    codice.CodiciPresenze = LPresenzecodici;
                    codice.CodicePresenza = LPresenzecodici.FirstOrDefault(s => s.Id == record.IdCodicePresenza);
                    codice.Valore = record.Valore;
                    Presenze.Model.Presenze p = LPresenze.FirstOrDefault(k => k.IdRapportiLavoro == record.IdRapportiLavoro && k.Data == record.Data);
                    if (p != null)
                        p.PresenzeGestioneCodici.Add(codice);
                }

                // The overlap test picks up justifications that start before or end after the
                // month. Only the days inside the month are expanded below. For example, a
                // 28th–5th justification gives the 1st–5th in the next month.
                foreach (var record in ent.giustificativiassenze.Where(z => z.IdRapportiLavoro == dipendente.IdRapporto && z.DataInizio <= datafinemese && z.DataFine >= datainiziomese))
                {
                    for (DateTime giorno = record.DataInizio; giorno <= record.DataFine; giorno = giorno.AddDays(1))
                    {
                        if (giorno >= datainiziomese && giorno <= datafinemese)
                        {
                            Presenze.Model.GiustificativiAssenze Giustificativo = new Presenze.Model.GiustificativiAssenze();

                            Giustificativo.Data = giorno;
                            Giustificativo.CodicePresenza = LPresenzecodici.FirstOrDefault(z => z.Id == record.IdCodicePresenza);
                            // When Ore is null or 0, Valore keeps bridator default, so the day's value
                            // is later taken as the whole day.
                            if (record.Ore != null && record.Ore != 0)
                                Giustificativo.Valore = record.Ore.Value;

                            LGiustificativi.Add(Giustificativo);
                        }
                    }
                }

                // An event with no DataFine is open-ended and covers the whole rest of the month.
                // The projection is materialised with ToList so the loop body can run further
                // queries on ent.
                foreach (var cedolinieventi in ent.cedolinieventi.Where(z => z.IdRapportoLavoro == dipendente.IdRapporto && z.DataInizio <= datafinemese && (z.DataFine == null || z.DataFine >= datainiziomese)).Select(z => new {
                    z.DataInizio,
                    z.DataFine,
                    z.swIncludiFestivitaCIG,
                    z.Tipo,
                    z.SottoTipo,
                    z.OreIndennita,
                    z.swPartoGemellare,
                    z.cedolinieventicalcoli
                }).ToList())
                {
                    // The event's active range is clipped to the month: the later of the two
                    // starts and the earlier of the two ends.
                    DateTime datainiziocedolino = datainiziomese;
                    DateTime datafinecedolino = datafinemese;
                    if (cedolinieventi.DataInizio > datainiziocedolino)
                        datainiziocedolino = cedolinieventi.DataInizio;
                    if (cedolinieventi.DataFine != null && cedolinieventi.DataFine.Value < datafinemese)
                        datafinecedolino = cedolinieventi.DataFine.Value;

                    int ContGiorniLavorabili = 0;
                    decimal TotaleOre = 0;
                    // First pass: count workable days and hours in the clipped range. These totals
                    // are the divisors for spreading OreIndennita below, so this pass must finish
                    // before the second loop.
                    for (DateTime giorno = datainiziocedolino; giorno <= datafinecedolino; giorno = giorno.AddDays(1))
                    {
                        // Drops the time of day, so the lookup of the employee's schedule variant
                        // uses the date alone.
                        DateTime giornosenzaore = new DateTime(giorno.Year, giorno.Month, giorno.Day);
                        DipendentiOreGiorno singoloordinario = CercaDipendentiVarianti(dipendente, giornosenzaore);
                        decimal ContOreGiornaliere = Varie.OreGiornaliere(singoloordinario, giornosenzaore);
                        if (ContOreGiornaliere != 0)
                        {
                            TotaleOre += ContOreGiornaliere;
                            ContGiorniLavorabili++;
                            // Unless the event includes holidays, a holiday that falls on a
                            // workday is taken back out of both totals. For example, 5 workdays of
                            // 8h with one holiday gives 4 days and 32h.
                            if (cedolinieventi.swIncludiFestivitaCIG != true)
                            {
                                if (Varie.GiornoFestivo(giorno, singoloordinario.GiornoPatrono))
                                {
                                    ContGiorniLavorabili--;
                                    TotaleOre -= ContOreGiornaliere;
                                }
                            }
                        }

                        // chiusura prenotazione
                        if (cedolinieventi.Tipo == "C" && LGiustificativi.Count() > 0)
                        {
                            // The booking code is the code that is bridator own aggregator, where Id
                            // equals IdCodiceAggregatore.
                            Presenzecodici CodPrenotazione = LPresenzecodici.FirstOrDefault(s => s.Id == s.IdCodiceAggregatore);
                            if (CodPrenotazione != null)
                            {
                                GiustificativiAssenze Prenotazione = LGiustificativi.FirstOrDefault(s => s.CodicePresenza.Id == CodPrenotazione.Id && s.Data == giorno);
                                // Only a booking justification with no hours is filled, with that
                                // day's scheduled hours. Hours already set are kept.
                                if (Prenotazione != null)
                                    if (Prenotazione.Valore.IsNullOrZero())
                                        Prenotazione.Valore = ContOreGiornaliere;
                            }
                        }
                    }

                    // Second pass: turn each day of the event into a justification, with no more
                    // than one per code and day.
                    for (DateTime giorno = datainiziocedolino; giorno <= datafinecedolino; giorno = giorno.AddDays(1))
                    {
                        string tipoevento = cedolinieventi.Tipo;

                        // A Tipo M/SottoTipo M event is mapped to type T. It becomes type F on
                        // days whose indemnity period has CodiceIndennita 6.
                        if (cedolinieventi.Tipo == "M" && cedolinieventi.SottoTipo == "M")
                        {
                            tipoevento = "T";
                            cedolinieventicalcoli cc = cedolinieventi.cedolinieventicalcoli.FirstOrDefault(j => j.DataInizioIndennita <= giorno && j.DataFineIndennita >= giorno);
                            if (cc?.CodiceIndennita == 6)   // bando cig festivo
                                tipoevento = "F";
                        }
                        
                        // These P subtypes share the G event type. Any other P subtype keeps P.
                        if (cedolinieventi.Tipo == "P")
                        {
                            switch (cedolinieventi.SottoTipo)
                            {
                                case "3":       // ferie
                                case "4":       // arretrati
                                case "6":       // congedo matrimonio
                                case "7":       // congedo parentale
                                case "9":       // festività goduta
                                case "10":      // lutto
                                case "15":      // congedo civico 250 euro
                                case "17":      // congedo studio
                                case "19":      // ratei ferie
                                case "21":      // ferie arr anno prec
                                case "22":      // ticket pranzo speciale
                                case "23":      // donazione
                                case "25":      // permesso orario dal
                                case "27":      // 104
                                    tipoevento = "G";
                                    break;
                            }
                        }

                        // An event type with no matching presence code produces no justification.
                        Presenzecodici CodicePresenza = LPresenzecodici.FirstOrDefault(s => s.TipoEvento == tipoevento);
                        if (CodicePresenza != null)
                        {
                            GiustificativiAssenze record = LGiustificativi.FirstOrDefault(s => s.CodicePresenza == CodicePresenza && s.Data == giorno);
                            // A day that already has a justification with this code is kept as it
                            // is, whether it came from the table or from an earlier event.
                            if (record == null)
                            {
                                GiustificativiAssenze Giustificativo = new GiustificativiAssenze();
                                Giustificativo.Data = giorno;
                                Giustificativo.CodicePresenza = CodicePresenza;
                                Giustificativo.swIncludiFestivitaCIG = false;
                                if (cedolinieventi.swIncludiFestivitaCIG == true)
                                    Giustificativo.swIncludiFestivitaCIG = true;

                                decimal? OreIndennita = cedolinieventi.OreIndennita;
                                // For type H with no indemnity hours, the hours total from the
                                // first pass is used, but only if the code takes hour input.
                                if (cedolinieventi.Tipo == "H" && cedolinieventi.OreIndennita.IsNullOrZero() && CodicePresenza.swInputOre)
                                    OreIndennita = TotaleOre;

                                if (!OreIndennita.IsNullOrZero())
                                {
                                    if (ContGiorniLavorabili == 0)
                                    {
                                        // Dividing by zero workable days is avoided by warning the
                                        // user instead. The justification is still added, without
                                        // hours.
                                        MessageBox.Show("Attenzione mancano i giorni lavorabili per l'evento che va dal " + datainiziocedolino.ToShortDateString() + " al " + datafinecedolino.ToShortDateString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                    }
                                    else
                                    {
                                        // This defaults to the first schedule variant. Only the
                                        // P/1 case looks up the variant in force on the day.
                                        DipendentiOreGiorno singoloordinario = dipendente.DipendentiVarianti.FirstOrDefault();
                                        if (cedolinieventi.Tipo == "P" && cedolinieventi.SottoTipo == "1")
                                        {
                                            if (dipendente.DipendentiVarianti.Count() > 1)
                                                singoloordinario = CercaDipendentiVarianti(dipendente, Giustificativo.Data);
                                            // For P/1 with schedule type A, the day counts 2 when
                                            // it has 6 or more scheduled hours, otherwise 1,
                                            // doubled for a twin birth. For example, a 7h day with
                                            // twins gives 4.
                                            if (singoloordinario.TipoOrarioSettimanale == "A")
                                            {
                                                decimal OrePermesso = Varie.OreGiornaliere(singoloordinario, Giustificativo.Data);
                                                if (OrePermesso != 0 && OrePermesso >= 6)
                                                    Giustificativo.Valore = 2;
                                                else
                                                    Giustificativo.Valore = 1;

                                                if (cedolinieventi.swPartoGemellare == true)
                                                    Giustificativo.Valore = Giustificativo.Valore * 2;
                                            }
                                            else
                                            {
                                                // Spread evenly. For example, 32 indemnity hours
                                                // over 4 workable days gives 8 per day.
                                                Giustificativo.Valore = OreIndennita.Value / ContGiorniLavorabili;
                                            }
                                        }
                                        else
                                        {
                                            // For type C with schedule type A, when the event's
                                            // hours equal the schedule total, each day takes bridator
                                            // own scheduled hours rather than an even share.
                                            if (cedolinieventi.Tipo == "C" && singoloordinario.TipoOrarioSettimanale == "A" && TotaleOre == OreIndennita)
                                            {
                                                Giustificativo.Valore = Varie.OreGiornaliere(singoloordinario, Giustificativo.Data);
                                            }
                                            else
                                            {
                                                Giustificativo.Valore = OreIndennita.Value / ContGiorniLavorabili;
                                            }
                                        }


                                    }
                                }
                                else
                                {
                                    // For H/16 with no indemnity hours, each day takes bridator
                                    // scheduled hours.
                                    if (cedolinieventi.Tipo == "H" && cedolinieventi.SottoTipo == "16")
                                    {
                                        DateTime data1 = new DateTime(giorno.Year, giorno.Month, giorno.Day);
                                        DipendentiOreGiorno dipendenti = CercaDipendentiVarianti(dipendente, data1);
                                        Giustificativo.Valore = Varie.OreGiornaliere(dipendenti, data1);
                                    }
                                }
                                LGiustificativi.Add(Giustificativo);
                            }
                        }
                    }
                }

                // Forcing a new sheet drops every stored day, so each day is rebuilt below.
                if (swForzaFoglioNuovo)
                    LPresenze = new ObservableCollection<Presenze.Model.Presenze>();

                bool swGestioneFoglioCancellaPresenzeCedolinoChiediConferma = false;
                if (swGestioneFoglioCancellaPresenzeCedolino)
                {
                    // The question is asked only when the sheet is empty. Answering No makes every
                    // generated day zero hours with no codes.
                    if (LPresenze.Count == 0)
                    {
                        if (System.Windows.MessageBox.Show("Foglio presenze inesistente." + Environment.NewLine + " Lo inserisco?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo) == MessageBoxResult.No)
                            swGestioneFoglioCancellaPresenzeCedolinoChiediConferma = true;
                    }
                }

                // Each generated day gets exactly three code rows. countToAdd starts at 3 and
                // falls by one for each code added. The padding loop at the end only adds while it
                // is positive, so a day with more than three codes is not trimmed.
                for (int contagiorni = datainiziomese.Day; contagiorni <= datafinemese.Day; contagiorni++)
                {
                    DateTime datacorrente = new DateTime(datainiziomese.Year, datainiziomese.Month, contagiorni);
                    DipendentiOreGiorno singoloordinario = CercaDipendentiVarianti(dipendente, datacorrente);
                    Presenze.Model.Presenze record = LPresenze.FirstOrDefault(z => z.Data == datacorrente);
                    if (record == null)
                    {
                        record = new Presenze.Model.Presenze();
                        record.IdRapportiLavoro = dipendente.IdRapporto;
                        record.TipoPresenze = dipendente.TipoPresenze;
                        record.Data = datacorrente;
                        record.Giorno = InfoGlobali.GiornoSettimana(record.Data, true)?.ToString() + record.Data.Day.ToString("00");
                        record.PresenzeGestioneCodici = new ObservableCollection<Presenze.Model.PresenzeGestioneCodici>();
                        // A new day starts with bridator scheduled hours. The code steps below can
                        // reduce them or set them to zero.
                        record.Valore = Varie.OreGiornaliere(singoloordinario, datacorrente);
                        record.ValoreAppoggio = record.Valore;
                        int countToAdd = 3;

                        // Filled in on the schedule variant itself, so the .Value reads below
                        // cannot fail on null.
                        if (singoloordinario.swFestivitaLavorative == null)
                            singoloordinario.swFestivitaLavorative = false;

                        bool swPrendiOreGiornoTrecodici = false;
                        // The holiday codes carry the day's hours only when their presence code
                        // takes hour input, otherwise 0. Note that the non-taken code is paired
                        // with the taken flag, and the reverse.
                        if (LPresenzecodici.FirstOrDefault(c => c.Id == DGpaghe?.CodPresFestivitaGoduta)?.swInputOre == true)
                            swPrendiOreGiornoTrecodici = true;
                        bool swPrendiOreGiornoTreCodiciNr = false;
                        if (LPresenzecodici.FirstOrDefault(c => c.Id == DGpaghe?.CodPresFestivitaNonGoduta)?.swInputOre == true)
                            swPrendiOreGiornoTreCodiciNr = true;

                        if (swGestioneFoglioCancellaPresenzeCedolinoChiediConferma)
                            record.Valore = 0;
                        else
                        {
                            // A default Dgpaghe keeps the code ids reads from failing on null.
                            // They then carry the default values.
                            DGpaghe ??= new Dgpaghe();
                            if (Varie.GiornoFestivo(datacorrente, singoloordinario.GiornoPatrono))
                            {
                                switch (singoloordinario.TipoOrarioSettimanale)
                                {
                                    // Five-day week: a Sunday holiday is marked not taken. A
                                    // Saturday holiday is marked taken only when the day has no
                                    // justification. Any other holiday is marked taken.
                                    case "5":
                                        if (datacorrente.DayOfWeek == DayOfWeek.Sunday)
                                            record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaNonGoduta, !swPrendiOreGiornoTrecodici ? 0 : record.Valore));
                                        else
                                            if (datacorrente.DayOfWeek == DayOfWeek.Saturday)
                                        {
                                            GiustificativiAssenze giustificativo = LGiustificativi.FirstOrDefault(c => c.Data == datacorrente);
                                            if (giustificativo == null)
                                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaGoduta, !swPrendiOreGiornoTreCodiciNr ? 0 : record.Valore));
                                        }
                                        else
                                            record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaGoduta, !swPrendiOreGiornoTreCodiciNr ? 0 : record.Valore));
                                        countToAdd -= 1;
                                        break;
                                    case "6": // 39 ore
                                    case "A": // da contratto
                                        bool swPagaFestivo = true;
                                        if (singoloordinario.TipoOrarioSettimanale == "6")
                                        {
                                            // Six-day week: a holiday on the rest day is marked
                                            // not taken and is not paid as a worked holiday.
                                            if ((int)datacorrente.DayOfWeek == singoloordinario.GiornoRiposo.GetValueOrDefault())
                                            {
                                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaNonGoduta, !swPrendiOreGiornoTrecodici ? 0 : record.Valore));
                                                countToAdd -= 1;
                                                swPagaFestivo = false;
                                            }
                                        }
                                        else
                                        {
                                            // Contract schedule: a holiday with zero scheduled
                                            // hours is treated as a holiday not taken.
                                            if (record.Valore == 0)
                                            {
                                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaNonGoduta, !swPrendiOreGiornoTrecodici ? 0 : record.Valore));
                                                countToAdd -= 1;
                                                swPagaFestivo = false;
                                            }
                                        }

                                        if (swPagaFestivo)
                                        {
                                            // When holidays are working days, the day is marked
                                            // not taken. If hours are scheduled, a holiday work
                                            // code is also added for those hours.
                                            if (singoloordinario.swFestivitaLavorative.Value)
                                            {
                                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaNonGoduta, !swPrendiOreGiornoTrecodici ? 0 : record.Valore));
                                                countToAdd -= 1;
                                                if (record.Valore != 0)
                                                {
                                                    record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresLavoroFestivo, record.Valore));
                                                    countToAdd -= 1;
                                                }
                                            }
                                            else
                                            {
                                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaGoduta, !swPrendiOreGiornoTreCodiciNr ? 0 : record.Valore));
                                                countToAdd -= 1;
                                            }
                                        }
                                        break;

                                }

                                // When holidays are not working days, the hours are cleared, so
                                // the justification step below is skipped for this day.
                                if (record.Valore != 0)
                                {
                                    if (!singoloordinario.swFestivitaLavorative.Value)
                                        record.Valore = 0;
                                }
                            }
                            else
                            {
                                // 4 November is treated as a holiday not taken, unless the
                                // schedule variant excludes it.
                                if (datacorrente.Month == 11 && datacorrente.Day == 4 && singoloordinario != null && singoloordinario.swEsclusione4Novembre != true)
                                {
                                    record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresFestivitaNonGoduta, !swPrendiOreGiornoTrecodici ? 0 : record.Valore));
                                    countToAdd -= 1;
                                }

                                bool swRiposo = false;
                                // Rest is marked only when a rest code is configured. Which days
                                // count as rest depends on the weekly schedule type.
                                if (DGpaghe != null && DGpaghe.CodPresRiposo.HasValue)
                                {
                                    switch (singoloordinario.TipoOrarioSettimanale)
                                    {
                                        case "5":
                                            if ((datacorrente.DayOfWeek == DayOfWeek.Sunday) || (datacorrente.DayOfWeek == DayOfWeek.Saturday))
                                                swRiposo = true;
                                            break;
                                        case "6":
                                            if ((int)datacorrente.DayOfWeek == singoloordinario.GiornoRiposo.GetValueOrDefault())
                                                swRiposo = true;
                                            break;

                                        case "A":
                                            if (record.Valore == 0)
                                                swRiposo = true;
                                            break;
                                    };
                                }

                                if (swRiposo)
                                {
                                    record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresRiposo, 0));
                                    countToAdd -= 1;
                                }

                                // Sunday with scheduled hours counts as Sunday work for those
                                // hours. It is cut back after justifications below.
                                if (datacorrente.DayOfWeek == DayOfWeek.Sunday && record.Valore != 0)
                                {
                                    record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(DGpaghe.CodPresLavoroDomenicale, record.Valore));
                                    countToAdd -= 1;
                                }
                            }

                            if (record.Valore != 0)
                            {
                                IEnumerable<GiustificativiAssenze> giustificativi = LGiustificativi.Where(j => j.Data == datacorrente);
                                foreach (GiustificativiAssenze item in giustificativi)
                                {
                                    record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(item.CodicePresenza.Id, item.Valore));
                                    countToAdd -= 1;
                                    // Justification codes of Tipo 1–19 reduce the day's hours: by
                                    // their hours if the code takes hour input, otherwise to zero.
                                    if (item.CodicePresenza.Tipo >= 1 && item.CodicePresenza.Tipo <= 19)
                                        if (item.CodicePresenza.swInputOre == true)
                                            record.Valore = record.Valore - item.Valore;
                                        else
                                            record.Valore = 0;
                                    if (datacorrente.DayOfWeek == DayOfWeek.Sunday)
                                    {
                                        // The Sunday work code follows the hours left after each
                                        // justification. It is removed, and bridator grid slot freed,
                                        // when nothing is left.
                                        PresenzeGestioneCodici pgc = record.PresenzeGestioneCodici.FirstOrDefault(c => c.IdCodicePresenza == DGpaghe?.CodPresLavoroDomenicale);
                                        if (pgc != null)
                                        {
                                            pgc.Valore = record.Valore;
                                            if (pgc.Valore == 0)
                                            {
                                                record.PresenzeGestioneCodici.Remove(pgc);
                                                countToAdd++;
                                            }
                                        }

                                    }
                                }
                            }
                            else
                            {
                                // On a zero-hour day, the first code is replaced by the day's
                                // justifications, unless it is the rest code or there are no
                                // justifications. These additions do not change countToAdd.
                                PresenzeGestioneCodici c = record.PresenzeGestioneCodici.FirstOrDefault();
                                if (c != null && c.CodicePresenza != null && c.CodicePresenza.Id != DGpaghe?.CodPresRiposo && LGiustificativi != null && LGiustificativi.Where(j => j.Data == datacorrente).Count() > 0)
                                {
                                    record.PresenzeGestioneCodici.Remove(record.PresenzeGestioneCodici.FirstOrDefault());
                                    IEnumerable<GiustificativiAssenze> giustificativi = LGiustificativi.Where(j => j.Data == datacorrente);
                                    foreach (GiustificativiAssenze item in giustificativi)
                                        record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(item.CodicePresenza.Id, item.Valore));
                                }
                            }
                        }
                        for (int count = 0; count < countToAdd; count++)
                            record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(0, 0));   // riempio per la griglia


                        LPresenze.Add(record);
                    }
                    else
                    {
                        // Stored days without an attendance type take their reference hours from
                        // the current schedule.
                        if (record.TipoPresenze.IsNullOrZero())
                            record.ValoreAppoggio = Varie.OreGiornaliere(singoloordinario, datacorrente);

                        // Stored days are padded to three code rows for the grid. Days with more
                        // rows are left as they are.
                        if (record.PresenzeGestioneCodici.Count < 3)
                        {
                            for (int count = record.PresenzeGestioneCodici.Count; count < 3; count++)
                                record.PresenzeGestioneCodici.Add(NuovoPresenzeGestioneCodici(0, 0));
                        }
                    }
                }
            }
            
            return new ObservableCollection<Presenze.Model.Presenze>(LPresenze.OrderBy(x => x.Data));
        }
    }
}
