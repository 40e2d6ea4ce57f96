/*
 * Computes monthly contribution incentives for one work relationship and stores them as one
 * rapportilavoroincentivi row per code, incentive-year index and yyyymm month. The internal
 * Calcolo methods for GECO, NEET and IOSS set the incentive window. It runs from the hire date, or
 * from the permanent-conversion date when present, to its expiry or an earlier dismissal. They
 * derive the year index and month key, and split the month's contribution when the anniversary
 * falls mid-month. The private Calcola methods load or create the row, set its day-based
 * threshold, add the contribution, top up ImportoCorrente, save, and add the result to the
 * caller's ref running totals. NEET counts GECO, GAPP and GALT amounts already saved for the same
 * month, so those must be stored first to be counted.
 */
using CalcoliMensili.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Linq;

namespace CalcoliMensili.DataAccess
{
    public partial class CalcoliMensiliProvider
    {
        /// <summary>
        /// Applies a yearly cap. Threshold, full contributions and amounts already used are summed
        /// over the earlier months of the same index plus this month, and only what stays below
        /// both sums is granted. Whatever exceeds this month's own threshold or contributions moves
        /// into CreditoUtilizzato, and both ref totals grow by the saved row. anno == 1 is treated
        /// as the first incentive year.
        /// </summary>
        private void CalcolaIncentivoOCGI(Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            // Turns PercentualePartTime from a percentage into a fraction in the per-day
            // threshold.
            int divisore = 100;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Earlier months only (AnnoMese < annomese) of the same index. The query is
                // deferred, so each Sum below runs its own database query.
                IQueryable<rapportilavoroincentivi> qi = from x in db.rapportilavoroincentivi
                                                         where x.IdRapportoLavoro == rapporto.Id && x.Anno == anno &&
                                                         x.AnnoMese < annomese && x.Codice == "OCGI"
                                                         select x;

                // In questo anno esiste già un incentivo per il rapporto di lavoro in questione
                rapportilavoroincentivi incentivo = db.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id &&
                x.Anno == anno && x.AnnoMese == annomese && x.Codice == "OCGI").FirstOrDefault();

                // A new row exists only in memory until it is added to the context further down,
                // while its Id is still 0.
                if (incentivo == null)
                    incentivo = new rapportilavoroincentivi() { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = "OCGI" };

                // The threshold is set once per row, so a repeated run for the month keeps it. For
                // a full month it is 67.166 scaled by part time and rounded, e.g. 50% gives 33.58.
                // With giornimese it is 2.208 a day, e.g. 10 days at 100% gives 22.08, capped at
                // 67.166.
                if (incentivo.Soglia.IsNullOrZero())
                {
                    incentivo.Soglia = FunzioniNumeriche.Arrotonda(67.166M * cedolino.PercentualePartTime.Value / 100, 2);

                    if (giornimese != 0)
                    {
                        incentivo.Soglia = (2.208M * giornimese * cedolino.PercentualePartTime) / divisore;

                        if (incentivo.Soglia > 67.166M)
                            incentivo.Soglia = 67.166M;
                    }
                }

                // Each call adds contributi to the stored total, so another call for the same
                // month adds it again.
                incentivo.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivo.ContributiPieni, contributi);

                // Captured before the row changes, so the used total counts what this row had
                // already granted and somma below can rebuild it.
                decimal? incentivocorrenteoriginale = incentivo.ImportoCorrente;
                decimal? incentivocreditoriginale = incentivo.CreditoUtilizzato;
                // Cumulative threshold and contributions for the year so far, this month included.
                decimal? soglia = qi.Sum(x => x.Soglia);
                soglia = FunzioniNumeriche.AggiungiValore(soglia, incentivo.Soglia);
                decimal? contributipieni = qi.Sum(x => x.ContributiPieni);
                contributipieni = FunzioniNumeriche.AggiungiValore(contributipieni, incentivo.ContributiPieni);

                // Tutto quello che avevo utilizzato prima
                decimal? incentivoutilizzato = qi.Sum(x => x.ImportoCorrente);
                // Credit already used counts against the yearly cap just like current amounts.
                incentivoutilizzato = FunzioniNumeriche.AggiungiValore(incentivoutilizzato, qi.Sum(x => x.CreditoUtilizzato));
                incentivoutilizzato = FunzioniNumeriche.AggiungiValore(incentivoutilizzato, incentivocorrenteoriginale);
                incentivoutilizzato = FunzioniNumeriche.AggiungiValore(incentivoutilizzato, incentivocreditoriginale);

                // Primo mese di applicazione dell'incentivo che viene preso da fuori
                if (anno == 1)
                    incentivoutilizzato = FunzioniNumeriche.AggiungiValore(incentivoutilizzato, rapporto.IncentivoArretrati);

                // Da inserire l'incentivo e l'importo dovuto
                if ((rapporto.IncentivoTipo == "OCGI" || rapporto.IncentivoTipo == "D394") &&
                     !FunzioniNumeriche.IsNullOrZero(rapporto.IncentivoImporto) && soglia > rapporto.IncentivoImporto)
                    soglia = rapporto.IncentivoImporto;
                else
                if ((rapporto.IncentivoTipo2 == "OCGI" || rapporto.IncentivoTipo2 == "D394") &&
                     !FunzioniNumeriche.IsNullOrZero(rapporto.IncentivoImporto2) && soglia > rapporto.IncentivoImporto2)
                    soglia = rapporto.IncentivoImporto2;

                // Ho superato la soglia dell'incentivo massimo
                decimal residuo = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, incentivoutilizzato));
                // Nothing is added once the yearly threshold is used up, and the row keeps bridator
                // previous amounts.
                if (residuo > 0)
                {
                    // Contributions not yet covered, limited to the yearly room left. Example:
                    // cumulative threshold 67.17, contributions 100, nothing used, gives residuo
                    // 67.17, and daaggiungere 100 is cut to 67.17.
                    decimal daaggiungere = FunzioniNumeriche.ToDecimal(contributipieni) -
                                               FunzioniNumeriche.ToDecimal(incentivoutilizzato);

                    if (daaggiungere > 0)
                    {
                        if (daaggiungere > residuo)
                            daaggiungere = residuo;

                        // Rebuilds the row's total from its current amount, the new share and its
                        // original credit, so the split below redistributes all of it between the
                        // two columns.
                        decimal somma = FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente) +
                            daaggiungere +
                            FunzioniNumeriche.ToDecimal(incentivocreditoriginale);

                        // Example: Soglia 67.17 and somma 80 give ImportoCorrente 67.17 and
                        // CreditoUtilizzato 12.83.
                        if (somma > incentivo.Soglia)
                        {
                            // Ho superato il limite massimo, aggiungo alla colonna corretta l'eccedenza
                            incentivo.ImportoCorrente = incentivo.Soglia;
                            incentivo.CreditoUtilizzato = somma - FunzioniNumeriche.ToDecimal(incentivo.Soglia);
                        }
                        else
                            incentivo.ImportoCorrente = somma;

                        // Ho superato il limite massimo contributivo
                        if (incentivo.ImportoCorrente > incentivo.ContributiPieni)
                        {
                            // Caps by this month's contributions: ImportoCorrente 67.17 with
                            // ContributiPieni 50 leaves 50 and adds 17.17 to the credit.
                            decimal? proiezionefuturo = FunzioniNumeriche.SottraiValore(incentivo.ImportoCorrente, incentivo.ContributiPieni);
                            incentivo.ImportoCorrente = incentivo.ContributiPieni;
                            incentivo.CreditoUtilizzato = FunzioniNumeriche.AggiungiValore(incentivo.CreditoUtilizzato, proiezionefuturo);
                        }
                    }
                }

                // Full-month cap for this part time, equal to the default threshold;
                // incentivocorrente already granted by earlier calls counts against it.
                decimal incentivoutilizzatocorrente = FunzioniNumeriche.Arrotonda(67.166M * cedolino.PercentualePartTime.Value / 100, 2);

                // A null ImportoCorrente makes the comparison false and skips the cut. Example:
                // cap 67.17, incoming 10 and ImportoCorrente 67.17 give an excess of 10, removed
                // from both ImportoCorrente and Soglia, leaving 57.17.
                if (incentivo.ImportoCorrente + incentivocorrente > incentivoutilizzatocorrente)
                {
                    decimal quotacorrente = FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente) + incentivocorrente - incentivoutilizzatocorrente;
                    incentivo.ImportoCorrente = incentivo.ImportoCorrente - quotacorrente;
                    incentivo.Soglia = incentivo.Soglia - quotacorrente;
                }

                // Only new rows are added; a row read by the query is tracked by the context, and
                // its changes go out with the save.
                if (incentivo.Id == 0)
                    db.Add(incentivo);
                GestioneDB.Salvadati(db);

                // Adds the saved row to the running totals, so callers can chain several
                // incentives into the same pair of variables.
                incentivocorrente = incentivocorrente + FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente);
                incentivocredito = incentivocredito + FunzioniNumeriche.ToDecimal(incentivo.CreditoUtilizzato);
            }
        }

        /// <summary>
        /// Splits the month between incentive years and hands each part to the private
        /// CalcolaIncentivoGECO. The window is three years minus a day, or shorter on dismissal,
        /// and months after the expiry month do nothing. The contribution base is half of
        /// ImponibilprineVane times AliquotaRiduzioneL1902015, e.g. 2000 at 30% gives 300.
        /// </summary>
        internal void CalcoloIncentivoGECO(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino,
            int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            // Il GECO dura esattamente tre anni
            DateTime datainizio = rapporto.DataAssunzione;

            // A permanent-conversion date replaces the hire date as the start of the window.
            if (!rapporto.DataTrasformazioneTI.IsNullOrZero())
                datainizio = rapporto.DataTrasformazioneTI.Value;

            // Example: a start of 2023-05-15 expires on 2026-05-14.
            DateTime datascadenza = datainizio.AddYears(3);
            datascadenza = datascadenza.AddDays(-1);

            if (!rapporto.DataLicenziamento.IsNullOrZero() && rapporto.DataLicenziamento < datascadenza)
                datascadenza = rapporto.DataLicenziamento.Value;

            // yyyymm keys let months compare as integers, e.g. March 2024 becomes 202403.
            int anno = (annocorrente * 100) + mesecorrente;
            int annoscadenza = (datascadenza.Year * 100) + datascadenza.Month;

            if (anno > annoscadenza)
                return;

            // Index counted from the start month: start 2023-05-15 with current 2024-03 gives 2 -
            // 1 = 1, while 2024-05 gives 2.
            int anni = (annocorrente - datainizio.Year) + 1;

            if (mesecorrente < datainizio.Month)
                anni = anni - 1;


            // Zero days tells the row method to use the full-month threshold.
            int giorni = 0;
            // Importo 250 applicleabile dal 2024 mentre l'importo di riferimento fino al 2023 era 200

            decimal importocontribuzionemassima = FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane.Value *
                       cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100 * 50 / 100, 2);

            // Per gli incentivi monomensili corrisponde sempre al mese di assunzione
            if ((mesecorrente != datainizio.Month) || (mesecorrente == datainizio.Month && datainizio.Day == 1))
            {
                // Only the expiry month prorates the threshold, up to the expiry day.
                if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year)
                    giorni = datascadenza.Day;

                // Any month other than the anniversary month, or an anniversary on the 1st,
                // belongs wholly to one index.
                CalcolaIncentivoGECO(codiceincentivo, rapporto, cedolino, anni, anno, giorni, ref incentivocorrente, ref incentivocredito, importocontribuzionemassima);
            }
            else
            {
                // Arrotondamento corretto
                decimal contribuzione1 = 0;

                // Significa che è stato assunto in un anno precedente all'anno in corrso, applico il bonus per il numero di mesi corretto
                // Se non presenta come tipo cedolino quello ordinario ed è stato assunto in un anno precedente all'anno in corso,
                // calcolo prima quanti giorni ci sono stati detratti nel mese di assunzione
                if (annocorrente != datainizio.Year
                    && (!cedolino.GiorniDetrazioni.IsNullOrZero() || cedolino.TipoCedolino.Tipo != "O"))
                {
                    // Days before the anniversary day belong to the previous index, e.g. start day
                    // 15 gives 14. In the start year this block is skipped and the whole
                    // contribution goes to the current index.
                    giorni = datainizio.Day - 1;

                    if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year && datascadenza.Day < datainizio.Day)
                        giorni = datascadenza.Day;

                    // Arrotondamento corretto
                    if (cedolino.GiorniDetrazioni.IsNullOrZero())
                        contribuzione1 = importocontribuzionemassima;
                    else
                        contribuzione1 = FunzioniNumeriche.Arrotonda(importocontribuzionemassima * giorni / (int)cedolino.GiorniDetrazioni, 2);

                    // Example: contribution 300, 14 days and GiorniDetrazioni 26 give 161.54 for
                    // the previous index.
                    CalcolaIncentivoGECO(codiceincentivo, rapporto, cedolino, anni - 1, anno, giorni, ref incentivocorrente, ref incentivocredito, contribuzione1);
                }

                // Calcolo giorni dall'assunzione a fine mese
                giorni = DateTime.DaysInMonth(annocorrente, mesecorrente) - datainizio.Day + 1;

                // Days from the anniversary to month end: day 15 gives 17 in a 31-day month; a
                // 29-day month counts one fewer, 15 becomes 14.
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    giorni = giorni - 1;

                // A window that ended before the anniversary day leaves nothing for a new index
                // this month.
                if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year && datascadenza.Day < datainizio.Day)
                    return;

                // Se nel mese di licenziamento ho superato i tre anni di assunzione, calcolo solo il bonus per il mese in questione
                if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year && datascadenza.Day >= datainizio.Day)
                    giorni = datascadenza.Day - datainizio.Day + 1;

                // The remainder goes to the current index, e.g. 300 - 161.54 = 138.46; with the
                // previous-index block skipped, contribuzione1 is 0 and all of it goes here.
                decimal contribuzioneresidua = importocontribuzionemassima - contribuzione1;
                CalcolaIncentivoGECO(codiceincentivo, rapporto, cedolino, anni, anno, giorni, ref incentivocorrente, ref incentivocredito, contribuzioneresidua);
            }
        }

        /// <summary>
        /// Incentivo alle imprese che assumono giovani agricoltori
        /// </summary>
        /// <param name="rapporto"></param>
        /// <param name="cedolino"></param>
        /// <param name="anno"></param>
        /// <param name="annomese"></param>
        /// <param name="incentivocorrente"></param>
        /// <param name="incentivocredito"></param>
        private void CalcolaIncentivoGECO(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            // Tops ImportoCorrente up to the lower of its threshold and accumulated contributions.
            // It never lowers an amount already saved, and it leaves incentivocredito unchanged.
            int divisore = 100;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // In questo anno esiste già un incentivo per il rapporto di lavoro in questione
                rapportilavoroincentivi incentivo = db.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id &&
                x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo).FirstOrDefault();

                if (incentivo == null)
                    incentivo = new rapportilavoroincentivi() { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                // Default threshold 250 scaled by part time. With giornimese it is 8.06 a day,
                // e.g. 10 days at 100% gives 80.6, capped at 250.
                if (incentivo.Soglia.IsNullOrZero())
                {
                    incentivo.Soglia = FunzioniNumeriche.Arrotonda(250M * cedolino.PercentualePartTime.Value / 100, 2);

                    if (giornimese != 0)
                    {
                        incentivo.Soglia = (8.06M * giornimese * cedolino.PercentualePartTime) / divisore;

                        if (incentivo.Soglia > 250)
                            incentivo.Soglia = 250;
                    }
                }

                // Each call adds contributi again to the stored total for the row.
                incentivo.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivo.ContributiPieni, contributi);

                decimal? incentivocorrenteoriginale = incentivo.ImportoCorrente;
                decimal? soglia = incentivo.Soglia;
                decimal? contributipieni = incentivo.ContributiPieni;

                // The grant can never exceed the contributions accumulated on this row.
                if (contributipieni < soglia)
                    soglia = contributipieni;

                // Tutto quello che avevo utilizzato prima
                decimal daaggiungere = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore((soglia), (incentivocorrenteoriginale)));

                // Only the gap is added: threshold 250, contributions 180 and 100 already granted
                // give 80 more; a negative gap adds nothing.
                if (daaggiungere > 0)
                    incentivo.ImportoCorrente = FunzioniNumeriche.AggiungiValore(incentivo.ImportoCorrente, daaggiungere);

                if (incentivo.Id == 0)
                    db.Add(incentivo);
                GestioneDB.Salvadati(db);

                // The caller's total receives the whole row amount, not just this call's
                // increment.
                incentivocorrente = incentivocorrente + FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente);
            }
        }

        /// <summary>
        /// Same month split as the GECO calculation, but the window lasts one year minus a day. The
        /// contribution base is the full ImponibilprineVane times AliquotaRiduzioneL1902015, not
        /// half of it.
        /// </summary>
        internal void CalcoloIncentivoNEET(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino,
            int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            // Il NEET dura esattamente un anno
            DateTime datainizio = rapporto.DataAssunzione;

            if (!rapporto.DataTrasformazioneTI.IsNullOrZero())
                datainizio = rapporto.DataTrasformazioneTI.Value;

            // Example: a start of 2024-03-10 expires on 2025-03-09.
            DateTime datascadenza = datainizio.AddYears(1);
            datascadenza = datascadenza.AddDays(-1);

            if (!rapporto.DataLicenziamento.IsNullOrZero() && rapporto.DataLicenziamento < datascadenza)
                datascadenza = rapporto.DataLicenziamento.Value;

            int anno = (annocorrente * 100) + mesecorrente;
            int annoscadenza = (datascadenza.Year * 100) + datascadenza.Month;

            if (anno > annoscadenza)
                return;

            // Index of the incentive year, derived as in the GECO calculation.
            int anni = (annocorrente - datainizio.Year) + 1;

            if (mesecorrente < datainizio.Month)
                anni = anni - 1;

            int giorni = 0;

            // Example: 2000 at 30% gives 600, twice the GECO base for the same payslip.
            decimal importocontribuzionemassima = FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane.Value *
                cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100, 2);

            // Per gli incentivi monomensili corrisponde sempre al mese di assunzione
            if ((mesecorrente != datainizio.Month) || (mesecorrente == datainizio.Month && datainizio.Day == 1))
            {
                // Only the expiry month prorates the threshold to the expiry day.
                if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year)
                    giorni = datascadenza.Day;

                CalcolaIncentivoNEET(codiceincentivo, rapporto, cedolino, anni, anno, giorni, ref incentivocorrente, ref incentivocredito, importocontribuzionemassima);
            }
            else
            {
                // Arrotondamento corretto
                decimal contribuzione1 = 0;

                // Significa che è stato assunto in un anno precedente all'anno in corrso, applico il bonus per il numero di mesi corretto
                // Se non presenta come tipo cedolino quello ordinario ed è stato assunto in un anno precedente all'anno in corso,
                // calcolo prima quanti giorni ci sono stati detratti nel mese di assunzione
                if (annocorrente != datainizio.Year &&
                    (!cedolino.GiorniDetrazioni.IsNullOrZero() || cedolino.TipoCedolino.Tipo != "O"))
                {
                    // Days before the anniversary day go to the previous index, unless the window
                    // ends earlier in this month.
                    giorni = datainizio.Day - 1;

                    if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year && datascadenza.Day < datainizio.Day)
                        giorni = datascadenza.Day;

                    // Arrotondamento corretto
                    if (cedolino.GiorniDetrazioni.IsNullOrZero())
                        contribuzione1 = importocontribuzionemassima;
                    else
                        contribuzione1 = FunzioniNumeriche.Arrotonda(importocontribuzionemassima * giorni / (int)cedolino.GiorniDetrazioni, 2);

                    // Passes anni - 1 so the share lands on the previous index's row for this
                    // month.
                    CalcolaIncentivoNEET(codiceincentivo, rapporto, cedolino, anni - 1, anno, giorni, ref incentivocorrente, ref incentivocredito, contribuzione1);
                }

                // Calcolo giorni dall'assunzione a fine mese
                giorni = DateTime.DaysInMonth(annocorrente, mesecorrente) - datainizio.Day + 1;

                // A 29-day month counts one day fewer, as in the GECO calculation.
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    giorni = giorni - 1;

                // The window ended before the anniversary day, so no new index starts this month.
                if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year && datascadenza.Day < datainizio.Day)
                    return;

                // Se nel mese di licenziamento ho superato l'anno di assunzione, calcolo solo il bonus per il mese in questione
                if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year && datascadenza.Day >= datainizio.Day)
                    giorni = datascadenza.Day - datainizio.Day + 1;

                // The remainder goes to the current index; in the start year contribuzione1 stays
                // 0.
                decimal contribuzioneresidua = importocontribuzionemassima - contribuzione1;
                CalcolaIncentivoNEET(codiceincentivo, rapporto, cedolino, anni, anno, giorni, ref incentivocorrente, ref incentivocredito, contribuzioneresidua);
            }
        }

        /// <summary>
        /// Like the GECO row update, but each grant is also capped by importoperlivello, a twelfth
        /// of the yearly IncentivoImporto of the slot whose type matches this code. The second slot
        /// is used whenever the first does not match. Example: 5000 a year gives 416.67.
        /// </summary>
        private void CalcolaIncentivoNEET(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            int divisore = 100;
            decimal importoperlivello = 0;

            // Incentivo per livello
            if (codiceincentivo == rapporto.IncentivoTipo)
                importoperlivello = FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto) / 12, 2);
            else
                importoperlivello = FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto2) / 12, 2);

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // In questo anno esiste già un incentivo per il rapporto di lavoro in questione
                rapportilavoroincentivi incentivo = db.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id &&
                x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo).FirstOrDefault();

                if (incentivo == null)
                    incentivo = new rapportilavoroincentivi() { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                // Default threshold 67.166 scaled by part time. With giornimese it is 2.167 a day,
                // e.g. 10 days at 100% gives 21.67, capped at 67.166.
                if (incentivo.Soglia.IsNullOrZero())
                {
                    incentivo.Soglia = FunzioniNumeriche.Arrotonda(67.166M * cedolino.PercentualePartTime.Value / 100, 2);

                    if (giornimese != 0)
                    {
                        incentivo.Soglia = (2.167M * giornimese * cedolino.PercentualePartTime) / divisore;

                        if (incentivo.Soglia > 67.166M)
                            incentivo.Soglia = 67.166M;
                    }
                }

                // Each call adds contributi again to the stored total for the row.
                incentivo.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivo.ContributiPieni, contributi);

                decimal? incentivoutilizzato = incentivo.ImportoCorrente;

                // For these codes, amounts already granted this month under GECO, GAPP or GALT
                // with the same index count as used. Those rows are read from the database, so
                // they are counted only if already saved.
                if (codiceincentivo == "IONC" || codiceincentivo == "NETC" || codiceincentivo == "MEZC" || codiceincentivo == "IOMC" || codiceincentivo == "NEGE" || codiceincentivo == "NEC9")
                {
                    IQueryable<rapportilavoroincentivi> qi = from x in db.rapportilavoroincentivi
                                                             where x.IdRapportoLavoro == rapporto.Id && x.Anno == anno &&
                                                             x.AnnoMese == annomese && (x.Codice == "GECO" || x.Codice == "GAPP" || x.Codice == "GALT")
                                                             select x;

                    incentivoutilizzato = FunzioniNumeriche.AggiungiValore(incentivoutilizzato, qi.Sum(x => x.ImportoCorrente));
                }


                decimal? soglia = incentivo.Soglia;
                decimal? contributipieni = incentivo.ContributiPieni;


                // The grant can never exceed the contributions accumulated on this row.
                if (contributipieni < soglia)
                    soglia = contributipieni;

                // Example: threshold 67.17, contributions 100 and 20 already used give 47.17. That
                // is then cut to importoperlivello if lower; zero or negative adds nothing.
                decimal daaggiungere = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore((soglia), incentivoutilizzato));

                if (daaggiungere > importoperlivello)
                    daaggiungere = importoperlivello;

                if (daaggiungere > 0)
                    incentivo.ImportoCorrente = FunzioniNumeriche.AggiungiValore(incentivo.ImportoCorrente, daaggiungere);

                if (incentivo.Id == 0)
                    db.Add(incentivo);
                GestioneDB.Salvadati(db);

                // Only incentivocorrente grows; incentivocredito is unchanged here.
                incentivocorrente = incentivocorrente + FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente);
            }
        }

        /// <summary>
        /// ioss - incentivo occupazione sud
        /// </summary>
        internal void CalcoloIncentivoIOSS(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino,
            int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            // L'IOSS dura esattamente un anno
            DateTime datainizio = rapporto.DataAssunzione;

            // A permanent-conversion date replaces the hire date as the start of the window.
            if (!rapporto.DataTrasformazioneTI.IsNullOrZero())
                datainizio = rapporto.DataTrasformazioneTI.Value;

            // One-year window minus a day, shortened by an earlier dismissal, as for NEET.
            DateTime datascadenza = datainizio.AddYears(1);
            datascadenza = datascadenza.AddDays(-1);

            if (!rapporto.DataLicenziamento.IsNullOrZero() && rapporto.DataLicenziamento < datascadenza)
                datascadenza = rapporto.DataLicenziamento.Value;

            int anno = (annocorrente * 100) + mesecorrente;
            int annoscadenza = (datascadenza.Year * 100) + datascadenza.Month;

            // Months after the expiry month produce no row and leave the totals as they were.
            if (anno > annoscadenza)
                return;

            // Index of the incentive year, counted from the start month as in the other
            // calculations.
            int anni = (annocorrente - datainizio.Year) + 1;

            if (mesecorrente < datainizio.Month)
                anni = anni - 1;

            int giorni = 0;

            // Full contribution base, as for NEET, rounded to two decimals.
            decimal importocontribuzionemassima = FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane.Value *
                       cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100, 2);

            // Per gli incentivi monomensili corrisponde sempre al mese di assunzione
            if ((mesecorrente != datainizio.Month) || (mesecorrente == datainizio.Month && datainizio.Day == 1))
            {
                // Only the expiry month passes a day count; other months pass 0.
                if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year)
                    giorni = datascadenza.Day;


                // A month that belongs wholly to one index passes the whole contribution in a
                // single call.
                CalcolaIncentivoIOSS(codiceincentivo, rapporto, cedolino, anni, anno, giorni, ref incentivocorrente, ref incentivocredito, importocontribuzionemassima);
            }
            else
            {
                // Arrotondamento corretto
                decimal contribuzione1 = 0;

                // Significa che è stato assunto in un anno precedente all'anno in corrso, applico il bonus per il numero di mesi corretto
                // Se non presenta come tipo cedolino quello ordinario ed è stato assunto in un anno precedente all'anno in corso,
                // calcolo prima quanti giorni ci sono stati detratti nel mese di assunzione
                if (annocorrente != datainizio.Year &&
                    (!cedolino.GiorniDetrazioni.IsNullOrZero() || cedolino.TipoCedolino.Tipo != "O"))
                {
                    // Days before the anniversary day go to the previous index, unless the window
                    // ends earlier in this month.
                    giorni = datainizio.Day - 1;

                    if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year && datascadenza.Day < datainizio.Day)
                        giorni = datascadenza.Day;

                    // Arrotondamento corretto
                    if (cedolino.GiorniDetrazioni.IsNullOrZero())
                        contribuzione1 = importocontribuzionemassima;
                    else
                        contribuzione1 = FunzioniNumeriche.Arrotonda(importocontribuzionemassima * giorni / (int)cedolino.GiorniDetrazioni, 2);

                    // The previous-index share is processed before the current one, so its row is
                    // saved first.
                    CalcolaIncentivoIOSS(codiceincentivo, rapporto, cedolino, anni - 1, anno, giorni, ref incentivocorrente, ref incentivocredito, contribuzione1);
                }

                // Calcolo giorni dall'assunzione a fine mese
                giorni = DateTime.DaysInMonth(annocorrente, mesecorrente) - datainizio.Day + 1;

                // A 29-day month counts one day fewer, as in the other calculations.
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    giorni = giorni - 1;

                // The window ended before the anniversary day, so no new index starts this month.
                if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year && datascadenza.Day < datainizio.Day)
                    return;

                // Se nel mese di licenziamento ho superato i trentasei o dodici mesi di assunzione, calcolo solo il bonus per il mese in questione
                if (mesecorrente == datascadenza.Month && annocorrente == datascadenza.Year && datascadenza.Day >= datainizio.Day)
                    giorni = datascadenza.Day - datainizio.Day + 1;

                decimal contribuzioneresidua = importocontribuzionemassima - contribuzione1;
                // The remainder goes to the current index; in the start year contribuzione1 stays
                // 0 and the whole base is passed.
                CalcolaIncentivoIOSS(codiceincentivo, rapporto, cedolino, anni, anno, giorni, ref incentivocorrente, ref incentivocredito, contribuzioneresidua);
            }
        }
    }
}
