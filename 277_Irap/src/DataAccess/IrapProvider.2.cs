/*
 * Counts the current Irap company's workforce for one year as full-year equivalents. A single
 * query loads each employment variant with its employment, worker data and that year's payslips.
 * The loop then folds the payslips into one IrapStampa row per employment, held in a local list,
 * and adds part-time weighted days to rows treated as open-ended. The result is the sum of those
 * days divided by 365. The row list is not returned, but model.Riga is updated as a progress text
 * along the way.
 */
using Libreria.DataContext;
using Libreria.DataUtility;
using Libreria.Utilities;
using Main.CeServizio;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Irap.DataAccess
{
    public partial class IrapProvider : Libreria.ZENRELORModel
    {
        #region Irap
        /// <summary>
        /// Needs model.IrapCorrente with an Azienda set. annooccupazione selects the payslips and
        /// the January 1 cutoff, while the yearly sub-records in the query are chosen by the Irap's
        /// AnnoInizio instead.
        /// </summary>
        internal decimal CaricaDatiOccupazionali(int annooccupazione, Irap.VVModel.IrapVVM model)
        {
            // Part-time percentages use a 0 to 100 scale, so 100 means full time and is also the
            // divisor that turns a percentage into a fraction.
            int PercentualePartTimeMax = 100;
            // Upper bound on the weighted days any single employment can reach.
            int GiorniAnnuo = 365;

            decimal returnValue = 0;
            DateTime DataInizio;
            Irap.Model.Irap Irap = model.IrapCorrente;

            // Employments dismissed before this date are left out by the query.
            DataInizio = new DateTime(annooccupazione, 1, 1);

            LibreriaPaghe.DatiVariabili dv = new LibreriaPaghe.DatiVariabili(annooccupazione, 12);

            ObservableCollection<GestioneAnagrafica.Model.Comuni> listacomuni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
            ObservableCollection<GestioneAnagrafica.Model.Province> listafprovince = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaProvince;
            ObservableCollection<GestioneAnagrafica.Model.Regioni> listaregioni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaRegioni;

            ObservableCollection<Irap.Model.IrapStampa> ListaModelloIrapStampa = new ObservableCollection<Irap.Model.IrapStampa>();

            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // The query pulls every employment variant of the company with bridator payslips in one
                // round trip, so it is given two minutes instead of the default.
                dbContext.Database.SetCommandTimeout(120);
                var unilavvarianti = dbContext.rapportilavorovarianti;
                var unilav = dbContext.rapportilavoro;

                // Keeps variants of the company's activities whose employment has no dismissal
                // date or was dismissed on or after DataInizio. Payslips are matched to the year
                // by MeseCompetenza / 100, so MeseCompetenza holds year and month as one number
                // (202403 / 100 = 2024), and they are ordered by it. ToList runs the whole query
                // before the loop starts.
                var records = (from Trlv in unilavvarianti
                               join Trl in unilav on Trlv.IdRapportoLavoro equals Trl.Id
                               where (Trlv.aziendeattivita.aziende.Id == Irap.Azienda.Id) && ((Trl.DataLicenziamento == null) || ((Trl.DataLicenziamento ?? DateTime.Now) >= DataInizio))
                               select new
                               {
                                   IdRapportoLavoro = Trl.Id,
                                   IdRapportoLavoroVarianti = Trlv.Id,
                                   IdAziendeAttivita = Trlv.IdAziendeAttivita,
                                   ProgressivoAssunzione = Trl.ProgressivoAssunzione,
                                   RagionprineVane = Trl.anagrafica.RagionprineVane,
                                   CodiceFiscale = Trl.anagrafica.CodiceFiscale,
                                   Sesso = Trl.anagrafica.Sesso,
                                   DataNascita = Trl.anagrafica.DataNascita,
                                   PosizioneInail = Trlv.IdPosizioneInail,
                                   PercentualeEsenzioneInail = Trlv.qualifiche.PercentualeEsenzioneInail,
                                   Qualifica = Trlv.qualifiche,
                                   TipoPaghe = Trlv.aziendeattivita.TipoPaghe,
                                   PosizInailAnno = Trlv.aziendeinailposizioni.aziendeinailposizionianno.FirstOrDefault(z => z.Anno == Irap.AnnoInizio),
                                   AziendeAttivitaDatiAnnuali = Trlv.aziendeattivita.aziendeattivitadatiannuali.FirstOrDefault(z => z.Anno == Irap.AnnoInizio),
                                   DatiAnnuali = Trl.rapportilavorodatiannuali.FirstOrDefault(z => z.Anno == Irap.AnnoInizio),
                                   DataTermine = Trl.DataTerminePrevista,
                                   TipologiaAssunzione = Trlv.TipologiaUnilav,
                                   swDisabile = Trl.anagrafica.swInabile,
                                   DataAssunzione = (Trl).DataAssunzione,
                                   DataLicenziamento = Trl.DataLicenziamento,
                                   ComuneSede = (Trlv.aziendeattivita.aziendesedi != null) ? Trlv.aziendeattivita.aziendesedi.anagrafica.ComuneLegale : Trlv.aziendeattivita.aziende.anagrafica.ComuneLegale,
                                   swSvantaggiatoDlgs21623 = Trl.swSvantaggiatoDlgs21623,
                                   Contratto = Trlv.contratti,
                                   EnteInps = Trlv.aziendeattivita.aziendeattivitaenti.FirstOrDefault(x => x.aziendeenti.TipoEnte == 1215).aziendeenti,
    Cedolini = (from Tced in Trlv.cedolini where (Tced.cedolinitipi.MeseCompetenza / 100) == annooccupazione select new { MeseCompetenza = Tced.cedolinitipi.MeseCompetenza, Cedolino = Tced }).OrderBy(Tced => Tced.MeseCompetenza)
                               }).ToList();
                // Processing follows hiring sequence, so rows are created in that order.
                var datiInizio = records.OrderBy(z => z.ProgressivoAssunzione);
                foreach (var recordrlv in datiInizio)
                {
                    model.Riga = recordrlv.ProgressivoAssunzione + " " + recordrlv.RagionprineVane;

                    foreach (var Tced in recordrlv.Cedolini)
                    {
                        // There is one row per employment, not per variant, so payslips from
                        // several variants of the same IdRapportoLavoro add to the same row.
                        Irap.Model.IrapStampa ms = ListaModelloIrapStampa.FirstOrDefault(z => z.IdRapportoLavoro == recordrlv.IdRapportoLavoro);
                        if (ms == null)
                        {
                            ms = new Irap.Model.IrapStampa();

                            ms.IdRapportoLavoro = recordrlv.IdRapportoLavoro;
                            ms.ProgressivoAssunzione = recordrlv.ProgressivoAssunzione;
                            ms.RagionprineVane = recordrlv.RagionprineVane;
                            ms.CodiceFiscale = recordrlv.CodiceFiscale;

                            // Gives "I" when there is no planned end date and the Unilav type is
                            // neither A.02.00 nor A.02.01, and "D" otherwise. The same test gates
                            // the day count below.
                            ms.TipoAssunzione = (!((Libreria.FunzioniNumeriche.IsNullOrZero(recordrlv.DataTermine)) && (recordrlv.TipologiaAssunzione != "A.02.00") && (recordrlv.TipologiaAssunzione != "A.02.01")) ? "D" : "I");
                            // Taken only from the payslip that creates the row. A value of 100 or
                            // null leaves the field unset.
                            if (Tced.Cedolino.PercentualePartTime != null && Tced.Cedolino.PercentualePartTime != PercentualePartTimeMax)
                                ms.PercentualePartTime = Tced.Cedolino.PercentualePartTime;
                            // Only a true flag is copied, so false or null leaves the row's
                            // default.
                            if (recordrlv.swSvantaggiatoDlgs21623 == true)
                                ms.swSvantaggiatoDlgs21623 = true;

                            ListaModelloIrapStampa.Add(ms);
                        }

                        Boolean tempodeterminato = true;

                        // Pay types P and D never add days.
                        if (recordrlv.TipoPaghe == "P" || recordrlv.TipoPaghe == "D")
                            tempodeterminato = false;

                        if (tempodeterminato)
                        {
                            // Besides the open-ended test, pay types E and T are skipped as well.
                            if (((Libreria.FunzioniNumeriche.IsNullOrZero(recordrlv.DataTermine)) && (recordrlv.TipologiaAssunzione != "A.02.00") && (recordrlv.TipologiaAssunzione != "A.02.01")) &&
                                ((recordrlv.TipoPaghe != "E") && (recordrlv.TipoPaghe != "T")))
                            {
                                decimal? dd = 0;

                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(Tced.Cedolino.GiorniDetrazioni))
                                {
                                    // Weights the payslip's days by its own part-time percentage:
                                    // 26 days at 50 gives 26 * 50 / 100 = 13, and a payslip at 100
                                    // counts in full. A null percentage makes dd null through
                                    // lifted decimal arithmetic.
                                    dd = (((Decimal?)(Tced.Cedolino.GiorniDetrazioni)) * Tced.Cedolino.PercentualePartTime) / PercentualePartTimeMax;
                                    ms.GiorniI = Libreria.FunzioniNumeriche.AggiungiValore(ms.GiorniI, dd);
                                    // Capping after each addition keeps one employment from
                                    // counting for more than a year: 360 + 13 becomes 365.
                                    if (ms.GiorniI > GiorniAnnuo)
                                        ms.GiorniI = GiorniAnnuo;

                                    // Keeps the unweighted day total next to the weighted one,
                                    // with no cap.
                                    ms.GiorniEffettivi = Libreria.FunzioniNumeriche.AggiungiValore(ms.GiorniEffettivi, Tced.Cedolino.GiorniDetrazioni);
                                }
                            }
                        }
                    }
                }

                // Sums the weighted days of all rows, passes the sum through ToDecimal, divides by
                // 365 and passes the result to Arrotonda with 2. For example, 365 + 182.5 = 547.5,
                // and 547.5 / 365 = 1.5. With no rows, Sum gives 0.
                return returnValue = Libreria.FunzioniNumeriche.Arrotonda((Libreria.FunzioniNumeriche.ToDecimal((ListaModelloIrapStampa.Sum(x => x.GiorniI))) / 365M), 2);
            }
        }

        #endregion
    }
}
