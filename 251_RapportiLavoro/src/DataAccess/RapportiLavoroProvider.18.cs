/*
 * Records back-payment data for contribution recalculations and computes incentive arrears for
 * each payslip month. Each method opens its own LibreriaDBContext. RegistraArretratiINPS upserts
 * one detail row per month of a recalculation. It then adds a single one-instalment ratei entry
 * tied to an automatic pay item picked by code. CalcoloArretratiIncentivo rebuilds the incentive
 * rows for a period in three steps: it deletes existing rows up to the final month, recreates them
 * from payslips with full contributions and a threshold, then caps each row and sums the results.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Libreria.MsgBox;
using LibreriaPaghe;
using LibreriaPaghe.Model;
using Main.MessaggioWindow;
using RapportiLavoro.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using Microsoft.EntityFrameworkCore;
using System.Linq;
using System.Resources;
using System.Text.Json;
using System.Windows;
using _Progetti;

using Libreria.Orm;
using LibreriaPDF.Variabili;
using RapportiLavoro.Clessidra;
using Libreria.Orm.Interfaces;
using Libreria.Orm.TableObjects;




namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider

    {
        #region arretrati inps


        /// <summary>
        /// Upserts one rapportilavoroinfoagg row per entry of ListaMesi, saving after each month,
        /// then writes a ratei row whose total is the sum of all month amounts.
        /// </summary>
        internal void RegistraArretratiINPS(DatiRicalcoloINPS ricalcoloINPS)
        {
            using (var dbContext = new LibreriaDBContext())
            {
                foreach (var item in ricalcoloINPS.ListaMesi)
                {
                    // Rows are keyed by variant, DM month, competence month and Causale, so
                    // re-registering the same recalculation updates the same rows.
                    var query = dbContext.rapportilavoroinfoagg.FirstOrDefault(x => x.IdRapportiLavoroVarianti == item.IdRapportiLavoroVarianti && x.AnnoMeseDm == ricalcoloINPS.annomesedm && x.AnnoMese == item.AnnoMese && x.Causale == ricalcoloINPS.Causale);
                    if(query == null)
                    {
                        query = new rapportilavoroinfoagg();
                        query.IdRapportiLavoroVarianti = item.IdRapportiLavoroVarianti;
                        query.AnnoMeseDm = ricalcoloINPS.annomesedm;
                        query.AnnoMese = item.AnnoMese;
                        query.Causale = ricalcoloINPS.Causale;
                        // A new row takes the restitution code as its causale when one is given,
                        // while the lookup above matches on Causale.
                        if (!string.IsNullOrEmpty(ricalcoloINPS.CodiceRestituzione))
                            query.Causale = ricalcoloINPS.CodiceRestituzione;
                        dbContext.rapportilavoroinfoagg.Add(query);
                    }
                    // Imponibile is overwritten on existing rows too, with whatever the month
                    // entry carries.
                    query.Imponibile = item.Imponibile;
                    // With no taxable amount, it is derived back from the amount: an Importo of 30
                    // gives 30 / 0.06 = 500.
                    if (query.Causale == "M054" && query.Imponibile.IsNullOrZero())
                        query.Imponibile = (int)(item.Importo / 0.06M).Arrotonda(0);
                    // Same derivation at 7 percent: an Importo of 35 gives 500.
                    if (query.Causale == "M055" && query.Imponibile.IsNullOrZero())
                        query.Imponibile = (int)(item.Importo / 0.07M).Arrotonda(0);
                    query.Importo = item.Importo;
                    // An existing Identificativo is kept unless a non-empty one arrives.
                    if (!string.IsNullOrEmpty(item.Identificativo))
                        query.Identificativo = item.Identificativo;

                    dbContext.SaveChanges();
                }

                // Later checks win, so a Causale of ELA3 or ELA2 overrides a match on the
                // restitution code; with no match the code stays 0.
                int codicevoce = 0;
                if (ricalcoloINPS.CodiceRestituzione == "M054")
                    codicevoce = 45;
                if (ricalcoloINPS.CodiceRestituzione == "M055")
                    codicevoce = 46;
                if (ricalcoloINPS.Causale == "ELA3")
                    codicevoce = 43;
                if (ricalcoloINPS.Causale == "ELA2")
                    codicevoce = 44;
                var recordvoce = dbContext.vocipaga.FirstOrDefault(x => x.TipoVoceAutomatica == "I" && x.Codice == codicevoce);
                if (recordvoce != null)
                {
                    var query = new rapportilavororatei();
                    query = new rapportilavororatei();
                    query.IdRapportoLavoro = ricalcoloINPS.IdRapportoCorrente;
                    // annomesedm is read as year*100+month: 202403 gives year 2024 and month 3.
                    query.AnnoInizio = ricalcoloINPS.annomesedm / 100;
                    query.MeseInizio = ricalcoloINPS.annomesedm % 100;
                    query.VoceCedolino = recordvoce.Id;
                    query.Tipo = recordvoce.Tipo;
                    query.Descrizione = recordvoce.Descrizione;
                    query.MesiApplicazione = "T";
                    query.Situazione = "A";
                    // A single instalment covers the whole sum: months of 100 and 50 give
                    // ImportoComplessivo and ImportoRata of 150.
                    query.ImportoComplessivo = ricalcoloINPS.ListaMesi.Sum(x => x.Importo);
                    query.ImportoRata = query.ImportoComplessivo;
                    query.NumeroRate = 1;
                    dbContext.rapportilavororatei.Add(query);
                    dbContext.SaveChanges();
                }
              

            }
        }

        /// <summary>
        /// Returns the arrears total for one incentive code from the month of datrif through aa/mm,
        /// rewriting the Anno == 1 incentive rows of the relationship on the way.
        /// </summary>
        internal decimal CalcoloArretratiIncentivo(Rapportilavoro rapportoCorrente, DateTime datrif, int mm, int aa, string codiceincentivo)
        {
            int intpercentualepartTime = 100;
            decimal imp = 0;
            // Months are compared as year*100+month: 15 March 2024 gives 202403, and aa 2024 with
            // mm 9 gives 202409.
            int meseiniziale = datrif.Year * 100 + datrif.Month;
            int mesefinale = aa * 100 + mm;
            Incentiviinps ricincentivo = Varie.GetIncentivo(codiceincentivo);
            // An unknown incentive or one of these codes returns 0 before the database is touched.
            if (ricincentivo == null || ricincentivo.Codice == "ACAS" || ricincentivo.Codice == "ELAM" || ricincentivo.Codice == "ASPI")
                return 0;
            using (var dbContext = new LibreriaDBContext())
            {
                {
                    // Step one deletes every Anno == 1 row of this code up to the final month,
                    // including months before the start, so later steps rebuild from scratch.
                    var ll = new ObservableCollection<rapportilavoroincentivi>(dbContext.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapportoCorrente.Id
                    && x.Anno == 1 && x.AnnoMese <= mesefinale && x.Codice == codiceincentivo));
                    foreach (var item in ll)
                        dbContext.Remove(item);
                    dbContext.SaveChanges();
                }
                {

                    // Step two loads payslips whose competence month falls in the range, with
                    // footers, entity lines and type loaded eagerly because each is read below.
                    var ll = new ObservableCollection<cedolini>(dbContext.cedolini.Include("cedolinipiede").Include("cedolinienti").Include("cedolinitipi").Where(x => x.rapportilavorovarianti.IdRapportoLavoro == rapportoCorrente.Id && x.cedolinitipi.MeseCompetenza >= meseiniziale && x.cedolinitipi.MeseCompetenza <= mesefinale));
                    foreach (var recordcedolino in ll)
                    {
                        // Two payslips of the same competence month share one row, and the later
                        // one overwrites bridator full contributions and threshold.
                        var item = dbContext.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapportoCorrente.Id && x.Anno == 1 && x.Codice == codiceincentivo && x.AnnoMese == recordcedolino.cedolinitipi.MeseCompetenza);
                        if (item == null)
                        {
                            item = new rapportilavoroincentivi();
                            item.IdRapportoLavoro = rapportoCorrente.Id;
                            item.Anno = 1;
                            item.AnnoMese = recordcedolino.cedolinitipi.MeseCompetenza;
                            item.Codice = codiceincentivo;
                            dbContext.rapportilavoroincentivi.Add(item);
                        }
                        // With no percentage on ImponibilprineVane, full contributions are the
                        // payslip's net contribution times the employer percentage.
                        if (ricincentivo.PercentualeImponibilprineVane.IsNullOrZero())
                        {
                            decimal percentuale = ricincentivo.PercentualeCtrDatore.ToDecimal();
                            // A set expected end date switches to the TD percentage, but only when
                            // that percentage is set.
                            if (!rapportoCorrente.DataTerminePrevista.IsNullOrZero() && !ricincentivo.PercentualeCtrDatoreTD.IsNullOrZero())
                                percentuale = ricincentivo.PercentualeCtrDatoreTD.ToDecimal();
                            // Starts from null, adds the footer contributions, then subtracts each
                            // kind of reduction summed over all footers.
                            decimal? contributidovuti = null;
                            contributidovuti = contributidovuti.AggiungiValore(recordcedolino.cedolinipiede.Select(z1 => z1.ContributoInps).Sum());
                            contributidovuti = contributidovuti.SottraiValore(recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneInps).Sum());
                            contributidovuti = contributidovuti.SottraiValore(recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneInpsTfrQUIR).Sum());
                            contributidovuti = contributidovuti.SottraiValore(recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneInpsDl203QUIR).Sum());
                            contributidovuti = contributidovuti.SottraiValore(recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneInpsTfrFondo).Sum());
                            contributidovuti = contributidovuti.SottraiValore(recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneInpsDl203Fondo).Sum());
                            contributidovuti = contributidovuti.SottraiValore(recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneInpsTfrTesoreria).Sum());
                            contributidovuti = contributidovuti.SottraiValore(recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneInpsDl203Tesoreria).Sum());

                            contributidovuti = contributidovuti.SottraiValore(recordcedolino.cedolinienti.Where(z1 => z1.Tipo == "I").Select(z1 => z1.ContributoDipendente1).Sum());
                            contributidovuti = contributidovuti.SottraiValore(recordcedolino.cedolinipiede.Select(z1 => z1.RiduzioneEdili).Sum());
                            if (ricincentivo.swSottrazioneDSUD.GetValueOrDefault())
                                contributidovuti = contributidovuti.SottraiValore(recordcedolino.cedolinipiede.Select(z1 => z1.DecontribuzioneSUD).Sum());

                            // The footer value is stored in hundredths and is subtracted only when
                            // it is non-zero.
                            decimal? imponibilprineVane = recordcedolino.cedolinipiede.Select(z1 => z1.ImponibilprineVane).Sum();
                            if (!imponibilprineVane.IsNullOrZero())
                            {
                                // 12345 becomes 123.45 before it is subtracted.
                                imponibilprineVane = (imponibilprineVane.Value / 100).Arrotonda(2);
                                contributidovuti = contributidovuti.SottraiValore(imponibilprineVane);
                            }
                            // A net amount of 1000 at 40 percent gives 400.00.
                            item.ContributiPieni = (contributidovuti.Value * percentuale / 100).Arrotonda(2);
                        }
                        else
                        {
                            // Here full contributions are this percentage of the raw
                            // ImponibilprineVane sum, without the hundredths scaling used in the
                            // other branch.
                            decimal percentuale = ricincentivo.PercentualeImponibilprineVane.ToDecimal();
                            item.ContributiPieni = (recordcedolino.cedolinipiede.Select(z1 => z1.ImponibilprineVane).Sum().Value * percentuale / 100).Arrotonda(2);
                            if (ricincentivo.swSottrazioneDSUD.GetValueOrDefault())
                                item.ContributiPieni = item.ContributiPieni.SottraiValore(recordcedolino.cedolinipiede.Select(z1 => z1.DecontribuzioneSUD).Sum());

                        }

                        // The threshold is set only for payslips with detraction days; otherwise
                        // the new row's Soglia stays unset and step three applies no cap.
                        decimal sogliamese = ricincentivo.SogliaMese.ToDecimal();
                        decimal sogliagg = ricincentivo.SogliaGG.ToDecimal();
                        if (!recordcedolino.GiorniDetrazioni.IsNullOrZero())
                        {
                            item.Soglia = sogliamese;
                            // A start month not beginning on the 1st uses the daily threshold
                            // times the days: 10 a day over 17 days gives 170.
                            if (recordcedolino.cedolinitipi.MeseCompetenza == meseiniziale && datrif.Day != 1)
                                item.Soglia = sogliagg * ((decimal?)recordcedolino.GiorniDetrazioni).ToDecimal();

                            // Part-time scales the threshold by bridator percentage: 300 at 60% gives
                            // 180.
                            if (recordcedolino.PercentualePartTime != intpercentualepartTime)
                                item.Soglia = (item.Soglia.Value * recordcedolino.PercentualePartTime.Value / 100).Arrotonda(2);
                        }
                        // Saving per payslip lets the lookup above find a row added for an earlier
                        // payslip of the same month.
                        dbContext.SaveChanges();
                    }
                }

                {
                    // Step three reads the rows back; after step one these are only the months
                    // rebuilt in step two.
                    var ll = new ObservableCollection<rapportilavoroincentivi>(dbContext.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapportoCorrente.Id && x.Anno == 1 && x.AnnoMese <= mesefinale && x.Codice == codiceincentivo));
                    foreach (var item in ll)
                    {
                        decimal? imporati = item.ContributiPieni;
                        // Full contributions above a non-zero threshold are capped: 500 against
                        // 300 gives 300.
                        if (item.ContributiPieni > item.Soglia && !item.Soglia.IsNullOrZero())
                            imporati = item.Soglia;
                        // With swDodicesimo the result is replaced by a twelfth of the annual
                        // incentive amount, ignoring contributions and cap: 1200 gives 100.00.
                        if (ricincentivo.swDodicesimo.GetValueOrDefault())
                        {
                            // The first amount belongs to IncentivoTipo; any other code uses the
                            // second amount.
                            if (rapportoCorrente.IncentivoTipo == ricincentivo.Codice)
                                imporati = (rapportoCorrente.IncentivoImporto.ToDecimal() / 12).Arrotonda(2);
                            else
                                imporati = (rapportoCorrente.IncentivoImporto2.ToDecimal() / 12).Arrotonda(2);
                        }
                        // Each month's capped or twelfth amount is stored on its row and added to
                        // the returned total.
                        item.ImportoArretrati = imporati;
                        dbContext.SaveChanges();
                        imp += imporati.ToDecimal();
                    }


                }
                return imp;
            }
        }
        #endregion 

    }
}
