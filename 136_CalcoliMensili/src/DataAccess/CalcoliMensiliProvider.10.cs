using CalcoliMensili.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Data;
using System.Linq;

namespace CalcoliMensili.DataAccess
{
    public partial class CalcoliMensiliProvider
    {
        #region PRIVATE
        /// <summary>
        /// Works out one month's relief for a code from a monthly threshold. This version uses one
        /// twelfth of the yearly amount as bridator only cap and does not check the yearly amount
        /// already used in earlier months.
        /// </summary>
        private void CalcolaIncentivoIOSS(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            int avz = 100;
            decimal g;
            if (codiceincentivo == rapporto.IncentivoTipo)
                g = (rapporto.IncentivoImporto.ToDecimal() / 12).Arrotonda(2);
            else
                g = (rapporto.IncentivoImporto2.ToDecimal() / 12).Arrotonda(2);

            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                    var incentivomese = db.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                    if (incentivomese == null)
                        incentivomese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                    // The threshold is fixed the first time the month is processed. Later runs for
                    // the same month keep the stored value, so only contributions and the current
                    // amount change.
                    if (incentivomese.Soglia.IsNullOrZero())
                    {
                        // The default threshold is 671.66 scaled by the part-time percentage.
                        // PercentualePartTime must have a value, since .Value is read without a
                        // check.
                        incentivomese.Soglia = ((decimal)671.66 * cedolino.PercentualePartTime.Value / 100).Arrotonda(2);
                        if (giornimese != 0)
                        {
                            // With a day count, the threshold becomes 21.67 per day scaled by
                            // part-time and capped at 671.66, e.g. 20 days at 100% = 433.40.
                            incentivomese.Soglia = (decimal)21.67 * giornimese * cedolino.PercentualePartTime / (decimal)avz;
                            if (incentivomese.Soglia > (decimal)671.66)
                                incentivomese.Soglia = (decimal)671.66;
                        }
                    }
                    ;
                    // Contributions build up on the row, so each call for the same month adds bridator
                    // share rather than replacing it.
                    incentivomese.ContributiPieni = incentivomese.ContributiPieni.AggiungiValore(contributi);
                    var incentivoresiduo = incentivomese.ImportoCorrente;
                    var contributipieni = incentivomese.ContributiPieni;
                    var soglia = incentivomese.Soglia;
                    // The month can never give more relief than the contributions due, so the
                    // threshold is lowered to the accumulated contributions.
                    if (contributipieni < soglia && contributipieni != null && soglia != null)
                        soglia = contributipieni;
                    // Only the gap between the threshold and what is already booked is added. A
                    // rerun with unchanged data adds nothing.
                    var totalecorrente = ((decimal?)soglia.SottraiValore(incentivoresiduo)).ToDecimal();
                    // No single call adds more than the monthly share g.
                    if (totalecorrente > g)
                    {
                        totalecorrente = g;
                    }
                    if (totalecorrente > 0)
                        incentivomese.ImportoCorrente = incentivomese.ImportoCorrente.AggiungiValore(totalecorrente);
                    if (incentivomese.Id == 0)
                        db.Add(incentivomese);
                    db.Salvadati();
                    // The caller's total gets the month's whole accumulated amount, not just the
                    // part added by this call.
                    incentivocorrente += incentivomese.ImportoCorrente.ToDecimal();
                    }
        }
        #endregion
        #region INTERNAL
        internal void CalcoloIncentivoIOLA(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {

            DateTime datainizio = rapporto.DataAssunzione;
            DateTime datafine;
            if (!rapporto.DataTrasformazioneTI.IsNullOrZero())
                datainizio = rapporto.DataTrasformazioneTI.Value;
            // The incentive runs twelve months from hiring, or from the conversion date when one
            // is set. Dismissal cuts it short only when it comes earlier.
            datafine = datainizio.AddYears(1).AddDays(-1);
            if (!rapporto.DataLicenziamento.IsNullOrZero() && rapporto.DataLicenziamento < datafine)
                datafine = rapporto.DataLicenziamento.Value;
            int inizioincentivo = annocorrente * 100 + mesecorrente;
            int fineincentivo = (datafine.Year) * 100 + datafine.Month;
            // Periods are compared as yyyymm integers, e.g. March 2024 is 202403. Months after the
            // month of the end date get nothing.
            if (inizioincentivo > fineincentivo)
                return;
            // Incentive year number, 1-based and counted from the start month. E.g. start in July
            // 2023: June 2024 is year 1 and July 2024 is year 2.
            int anno = annocorrente - datainizio.Year + 1;
            if (mesecorrente < datainizio.Month)
                anno--;
            int giornimese = 0;
            // Full relief for the month, taken from the payslip footer as social taxable base
            // times reduction rate percent. Both values must be present, since .Value is read
            // without a check.
            var totalecorrente = (cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100).Arrotonda(2);
            // The hiring month is split across incentive years only when employment starts after
            // the first of the month. A start on day 1, or any other month, falls in a single
            // incentive year.
            if (mesecorrente != datainizio.Month || (mesecorrente == datainizio.Month && datainizio.Day == 1))
            {
                // Outside the start month, day-based proration applies only in the final month,
                // using the days up to the end date.
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year)
                    giornimese = datafine.Day;
                CalcolaIncentivoIOLA(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, totalecorrente);
            }
            else
            {
                decimal totalecorrentemese = 0;
                // The days before the anniversary day belong to the previous incentive year. They
                // are only booked when the month is not in the year employment started and either
                // there are deduction days or the payslip type is not "O".
                if (annocorrente != datainizio.Year &&
                    (!cedolino.GiorniDetrazioni.IsNullOrZero() || cedolino.TipoCedolino.Tipo != "O"))
                {
                    giornimese = datainizio.Day - 1;
                    if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                        giornimese = datafine.Day;
                    // With no deduction days the whole amount goes to the previous year, and the
                    // current-year share computed below becomes zero. Otherwise it is prorated,
                    // e.g. 300.00 * 14 / 26 = 161.54.
                    if (cedolino.GiorniDetrazioni.IsNullOrZero())
                        totalecorrentemese = totalecorrente;
                    else
                        totalecorrentemese = (totalecorrente * giornimese / cedolino.GiorniDetrazioni.Value).Arrotonda(2);
                    CalcolaIncentivoIOLA(codiceincentivo, rapporto, cedolino, anno - 1, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
                }
                // Days from the anniversary day to month end count toward the new incentive year,
                // e.g. start on the 15th of a 31-day month gives 31 - 15 + 1 = 17 days.
                giornimese = DateTime.DaysInMonth(annocorrente, mesecorrente) - datainizio.Day + 1;
                // A 29-day month (leap February) drops one day from the count, while 28-day and
                // 30-day months keep the plain count.
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    giornimese--;
                // When the period ends in this month before the anniversary day, only the
                // previous-year share is due, so the current-year call is skipped.
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                    return;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && !(datafine.Day < datainizio.Day))
                    giornimese = datafine.Day - datainizio.Day + 1;
                // The current year gets whatever the previous-year share left over, so the two
                // calls together never book more than the month's relief.
                totalecorrentemese = totalecorrente - totalecorrentemese;
                CalcolaIncentivoIOLA(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
            }

        }


        /// <summary>
        /// Works out and saves one month's relief for one incentive year. The cap is the smallest
        /// of the prorated threshold, the accumulated contributions and the yearly amount left.
        /// </summary>
        private void CalcolaIncentivoIOLA(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                decimal incentivo = 0;
                if (rapporto.IncentivoTipo == codiceincentivo)
                    incentivo = rapporto.IncentivoImporto.ToDecimal();
                else if (rapporto.IncentivoTipo2 == codiceincentivo)
                    incentivo = rapporto.IncentivoImporto2.ToDecimal();
                // Monthly share is one twelfth of the yearly amount, capped at 671.66. E.g. 9000 /
                // 12 = 750.00, which is capped to 671.66.
                incentivo = (incentivo / 12).Arrotonda(2);
                if (incentivo > (decimal)671.66)
                    incentivo = (decimal)671.66;

                var incentivimesiprecedenti = db.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == codiceincentivo);

                var incentivomese = db.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivomese == null)
                    incentivomese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                if (incentivomese.Soglia.IsNullOrZero())
                {
                    incentivomese.Soglia = incentivo;
                    if (giornimese != 0)
                    {
                        // The daily rate rounds the month share over 31 days, then multiplies by
                        // the day count. E.g. 500.00 / 31 = 16.13, and 16.13 * 10 = 161.30. The
                        // result never goes above the month share.
                        incentivomese.Soglia = (incentivo / 31).Arrotonda(2) * giornimese;
                        if (incentivomese.Soglia > incentivo)
                            incentivomese.Soglia = incentivo;
                    }
                }
                ;
                incentivomese.ContributiPieni = incentivomese.ContributiPieni.AggiungiValore(contributi);
                var incentivoresiduo = incentivomese.ImportoCorrente;
                var contributipieni = incentivomese.ContributiPieni;
                //Logica valida per le IOLA
                if (codiceincentivo == "IOLC" || codiceincentivo == "ILAC")
                {
                    // For these codes the full contributions already booked this month under the
                    // other codes listed are taken off, so the same contributions are not relieved
                    // twice. SottraiValore's result is subtracted from the total, leaving only the
                    // share that overlaps those other codes.
                    var incentiviprimoanno = db.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && (x.Codice == "GECO" || x.Codice == "GAPP" || x.Codice == "GALT"));
                    var totalecontributiprimoanno = incentiviprimoanno.Sum(x => x.ContributiPieni);
                    contributipieni = (contributipieni - contributipieni.SottraiValore(totalecontributiprimoanno));
                }
                var soglia = incentivomese.Soglia;
                if (contributipieni < soglia && contributipieni != null && soglia != null)
                    soglia = contributipieni;
                var totalecorrente = ((decimal?)soglia.SottraiValore(incentivoresiduo)).ToDecimal();
                var totalepassato = incentivimesiprecedenti.Sum(x => x.ImportoCorrente);
                // Arrears booked in earlier months also use up the yearly maximum.
                totalepassato=totalepassato.AggiungiValore(incentivimesiprecedenti.Sum(x => x.ImportoArretrati));
                decimal miamax = 0;
                decimal? incentivomassimo = 0;
                if (codiceincentivo == rapporto.IncentivoTipo)
                    incentivomassimo = rapporto.IncentivoImporto;
                else
                    incentivomassimo = rapporto.IncentivoImporto2;
                var incentivomassimorimasto = incentivomassimo.SottraiValore(totalepassato);
                // The yearly amount left is reduced again by what this month's row already holds,
                // so a payroll run repeated for the same month can only top up to the yearly
                // maximum and never grant the month twice.
                var incentivomassimomese = incentivomassimorimasto.SottraiValore(incentivomese.ImportoCorrente);
                // A negative remainder (earlier months already over the maximum) is floored at
                // zero, so the month gets nothing rather than a negative amount.
                if (incentivomassimomese < miamax)
                    incentivomassimomese = miamax;
                if (totalecorrente > incentivomassimomese.ToDecimal())
                    totalecorrente = incentivomassimomese.ToDecimal();
                if (totalecorrente > 0)
                    incentivomese.ImportoCorrente = incentivomese.ImportoCorrente.AggiungiValore(totalecorrente);
                // Id 0 marks a row not yet in the database. One save per call persists either an
                // insert or an update.
                if (incentivomese.Id == 0)
                    db.rapportilavoroincentivi.Add(incentivomese);
                db.Salvadati();
                incentivocorrente += incentivomese.ImportoCorrente.ToDecimal();
            }
        }

        /// <summary>
        /// Same splitting as the yearly version. The period length and the per-month share differ
        /// only in the detail method.
        /// </summary>
        internal void CalcoloIncentivoIREC(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {

            DateTime datainizio = rapporto.DataAssunzione;
            DateTime datafine;
            if (!rapporto.DataTrasformazioneTI.IsNullOrZero())
                datainizio = rapporto.DataTrasformazioneTI.Value;
            datafine = datainizio.AddYears(1).AddDays(-1);
            if (!rapporto.DataLicenziamento.IsNullOrZero() && rapporto.DataLicenziamento < datafine)
                datafine = rapporto.DataLicenziamento.Value;
            int inizioincentivo = annocorrente * 100 + mesecorrente;
            int fineincentivo = (datafine.Year) * 100 + datafine.Month;
            if (inizioincentivo > fineincentivo)
                return;
            int anno = annocorrente - datainizio.Year + 1;
            if (mesecorrente < datainizio.Month)
                anno--;
            int giornimese = 0;
            var totalecorrente = (cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100).Arrotonda(2);
            if (mesecorrente != datainizio.Month || (mesecorrente == datainizio.Month && datainizio.Day == 1))
            {
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year)
                    giornimese = datafine.Day;
                CalcolaIncentivoIREC(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, totalecorrente);
            }
            else
            {
                decimal totalecorrentemese = 0;
                if (annocorrente != datainizio.Year &&
                    (!cedolino.GiorniDetrazioni.IsNullOrZero() || cedolino.TipoCedolino.Tipo != "O"))
                {
                    giornimese = datainizio.Day - 1;
                    if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                        giornimese = datafine.Day;
                    if (cedolino.GiorniDetrazioni.IsNullOrZero())
                        totalecorrentemese = totalecorrente;
                    else
                        totalecorrentemese = (totalecorrente * giornimese / cedolino.GiorniDetrazioni.Value).Arrotonda(2);
                    CalcolaIncentivoIREC(codiceincentivo, rapporto, cedolino, anno - 1, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
                }
                giornimese = DateTime.DaysInMonth(annocorrente, mesecorrente) - datainizio.Day + 1;
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    giornimese--;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                    return;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && !(datafine.Day < datainizio.Day))
                    giornimese = datafine.Day - datainizio.Day + 1;
                totalecorrentemese = totalecorrente - totalecorrentemese;
                CalcolaIncentivoIREC(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
            }

        }


        private void CalcolaIncentivoIREC(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                decimal incentivo = 0;
                if (rapporto.IncentivoTipo == codiceincentivo)
                    incentivo = rapporto.IncentivoImporto.ToDecimal();
                else if (rapporto.IncentivoTipo2 == codiceincentivo)
                    incentivo = rapporto.IncentivoImporto2.ToDecimal();
                // This code spreads the yearly amount over 6 months instead of 12, capped at
                // 671.66, e.g. 3000 / 6 = 500.00.
                incentivo = (incentivo / 6).Arrotonda(2);
                if (incentivo > (decimal)671.66)
                    incentivo = (decimal)671.66;

                var incentivimesiprecedenti = db.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == codiceincentivo);

                var incentivomese = db.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivomese == null)
                    incentivomese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                if (incentivomese.Soglia.IsNullOrZero())
                {
                    incentivomese.Soglia = incentivo;
                    if (giornimese != 0)
                    {
                        incentivomese.Soglia = (incentivo / 31).Arrotonda(2) * giornimese;
                        if (incentivomese.Soglia > incentivo)
                            incentivomese.Soglia = incentivo;
                    }
                }
                ;
                incentivomese.ContributiPieni = incentivomese.ContributiPieni.AggiungiValore(contributi);
                var incentivoresiduo = incentivomese.ImportoCorrente;
                var contributipieni = incentivomese.ContributiPieni;
                var soglia = incentivomese.Soglia;
                if (contributipieni < soglia && contributipieni != null && soglia != null)
                    soglia = contributipieni;
                var totalecorrente = ((decimal?)soglia.SottraiValore(incentivoresiduo)).ToDecimal();
                var totalepassato = incentivimesiprecedenti.Sum(x => x.ImportoCorrente);
                totalepassato = totalepassato.AggiungiValore(incentivimesiprecedenti.Sum(x => x.ImportoArretrati));
                decimal miamax = 0;
                decimal? incentivomassimo = 0;
                if (codiceincentivo == rapporto.IncentivoTipo)
                    incentivomassimo = rapporto.IncentivoImporto;
                else
                    incentivomassimo = rapporto.IncentivoImporto2;
                var incentivomassimorimasto = incentivomassimo.SottraiValore(totalepassato);
                var incentivomassimomese = incentivomassimorimasto.SottraiValore(incentivomese.ImportoCorrente);
                if (incentivomassimomese < miamax)
                    incentivomassimomese = miamax;
                if (totalecorrente > incentivomassimomese.ToDecimal())
                    totalecorrente = incentivomassimomese.ToDecimal();
                if (totalecorrente > 0)
                    incentivomese.ImportoCorrente = incentivomese.ImportoCorrente.AggiungiValore(totalecorrente);
                if (incentivomese.Id == 0)
                    db.rapportilavoroincentivi.Add(incentivomese);
                db.Salvadati();
                incentivocorrente += incentivomese.ImportoCorrente.ToDecimal();
            }
        }

        #endregion
        #region RICERCA

        internal void CalcoloIncentivoRIOC(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {

            DateTime datainizio = rapporto.DataAssunzione;
            DateTime datafine;
            if (!rapporto.DataTrasformazioneTI.IsNullOrZero())
                datainizio = rapporto.DataTrasformazioneTI.Value;
            // This incentive lasts six months from the start date instead of a year, so only the
            // end date differs from the yearly versions.
            datafine = datainizio.AddMonths(6).AddDays(-1);
            if (!rapporto.DataLicenziamento.IsNullOrZero() && rapporto.DataLicenziamento < datafine)
                datafine = rapporto.DataLicenziamento.Value;
            int inizioincentivo = annocorrente * 100 + mesecorrente;
            int fineincentivo = (datafine.Year) * 100 + datafine.Month;
            if (inizioincentivo > fineincentivo)
                return;
            int anno = annocorrente - datainizio.Year + 1;
            if (mesecorrente < datainizio.Month)
                anno--;
            int giornimese = 0;
            var totalecorrente = (cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100).Arrotonda(2);
            if (mesecorrente != datainizio.Month || (mesecorrente == datainizio.Month && datainizio.Day == 1))
            {
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year)
                    giornimese = datafine.Day;
                CalcolaIncentivoRIOC(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, totalecorrente);
            }
            else
            {
                decimal totalecorrentemese = 0;
                if (annocorrente != datainizio.Year &&
                    (!cedolino.GiorniDetrazioni.IsNullOrZero() || cedolino.TipoCedolino.Tipo != "O"))
                {
                    giornimese = datainizio.Day - 1;
                    if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                        giornimese = datafine.Day;
                    if (cedolino.GiorniDetrazioni.IsNullOrZero())
                        totalecorrentemese = totalecorrente;
                    else
                        totalecorrentemese = (totalecorrente * giornimese / cedolino.GiorniDetrazioni.Value).Arrotonda(2);
                    CalcolaIncentivoRIOC(codiceincentivo, rapporto, cedolino, anno - 1, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
                }
                giornimese = DateTime.DaysInMonth(annocorrente, mesecorrente) - datainizio.Day + 1;
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    giornimese--;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                    return;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && !(datafine.Day < datainizio.Day))
                    giornimese = datafine.Day - datainizio.Day + 1;
                totalecorrentemese = totalecorrente - totalecorrentemese;
                CalcolaIncentivoRIOC(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
            }

        }
        #endregion
    }
}
