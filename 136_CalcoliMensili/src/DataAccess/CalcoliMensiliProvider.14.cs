using Libreria;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Linq;
using Libreria.DataContext;
using System.Data;
using CalcoliMensili.Model;
using Microsoft.EntityFrameworkCore;

namespace CalcoliMensili.DataAccess
{
    public partial class CalcoliMensiliProvider
    {
        /// <summary>
        /// This sums ContributoDipendente1 over type "A" detail rows for the given variant and
        /// competence month. It returns 0 when no rows exist.
        /// </summary>
        internal decimal PrendiContributoInpdap(int idRapportoLavoroVarianti, int meseCompetenza)
        {
            decimal result = 0;
            using (var DNROC = new LibreriaDBContext())
            {
                var lista = from Tenti in DNROC.cedolinienti
                            where
                                Tenti.Tipo == "A" &&
                                Tenti.cedolini.IdRapportoLavoroVarianti == idRapportoLavoroVarianti &&
                                Tenti.cedolini.cedolinitipi.MeseCompetenza == meseCompetenza
                            select new
                            {
                                importo = Tenti.ContributoDipendente1
                            };

                foreach (var item in lista)
                {
                    result += Libreria.FunzioniNumeriche.ToDecimal(item.importo);
                }

            }

            return result;
        }

        /// <summary>
        /// Returns null when the relationship or bridator registry record is missing.
        /// </summary>
        public string getDipendentebyidrapporto(int idrapporto)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                return (from rapportilavoro in DNROC.rapportilavoro
                        join anagrafica in DNROC.anagrafica on rapportilavoro.IdAnagrafica equals anagrafica.Id
                        where rapportilavoro.Id == idrapporto
                        select anagrafica.RagionprineVane).FirstOrDefault();
            }
        }

        internal void CalcoloIncentivo(Incentiviinps incentivo, Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito, string qualifica3)
        {
            string codiceincentivo = incentivo.Codice;

            DateTime dataInizio = rapporto.DataAssunzione;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI))
                dataInizio = rapporto.DataTrasformazioneTI.Value;

            string decorrenza = string.Empty;
            string scadenza = string.Empty;
            if (rapporto.IncentivoTipo == incentivo.Codice)
            {
                decorrenza = cedolino.Rapporto.IncentivoDecorrenza.Value.ToString("000000");
                scadenza = cedolino.Rapporto.IncentivoScadenza.Value.ToString("000000");
            }
            else if (rapporto.IncentivoTipo2 == incentivo.Codice)
            {
                decorrenza = cedolino.Rapporto.IncentivoDecorrenza2.Value.ToString("000000");
                scadenza = cedolino.Rapporto.IncentivoScadenza2.Value.ToString("000000");
            }

            // Decorrenza and scadenza hold month and year as MMYYYY, zero-padded to six digits;
            // this turns scadenza into YYYYMM so it can be compared with annomese. Example: 32024
            // becomes "032024", which gives 202403. If the incentive matches neither IncentivoTipo
            // nor IncentivoTipo2, scadenza stays empty and Substring throws.
            int annomeseScadenza = Convert.ToInt32(scadenza.Substring(2, 4) + scadenza.Substring(0, 2));

            DateTime dataFine = DateTime.MinValue;
            int durata = Libreria.FunzioniNumeriche.ToInt(incentivo.Durata);
            // A DurataTD that is not zero replaces Durata when qualifica3 is not "I". With a
            // duration of zero, dataFine stays MinValue and no end-month truncation ever applies.
            if (qualifica3 != "I" && !Libreria.FunzioniNumeriche.IsNullOrZero(incentivo.DurataTD))
                durata = Libreria.FunzioniNumeriche.ToInt(incentivo.DurataTD);
            if (durata != 0)
                dataFine = dataInizio.AddMonths(durata).AddDays(-1);

            int annomese = annocorrente * 100 + mesecorrente;
            // Past the stated expiry (YYYYMM), nothing is booked.
            if (annomese > annomeseScadenza)
                return;

            // This is the incentive year counted from dataInizio. It is 1 in the first twelve
            // months, and it steps up in the start month of each later year, not in January.
            int anno = annocorrente - dataInizio.Year + 1;
            if (mesecorrente < dataInizio.Month)
                anno--;

            int giorni = 0;
            decimal contributi = 0;

            if (Libreria.FunzioniNumeriche.IsNullOrZero(incentivo.PercentualeImponibilprineVane))
            {
                decimal percentuale = Libreria.FunzioniNumeriche.ToDecimal(incentivo.PercentualeCtrDatore);
                if (qualifica3 != "I" && !Libreria.FunzioniNumeriche.IsNullOrZero(incentivo.PercentualeCtrDatoreTD))
                    percentuale = Libreria.FunzioniNumeriche.ToDecimal(incentivo.PercentualeCtrDatoreTD);

                // With no social-taxable percentage, the base is ImponibilprineVane times
                // AliquotaRiduzioneL1902015 percent, then times the employer percentage. Example:
                // 2000 * 30 / 100 * 50 / 100 = 300.00.
                contributi = Libreria.FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane.Value * Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.AliquotaRiduzioneL1902015) / 100 * percentuale / 100, 2);
            }
            else
            {
                decimal percentuale = Libreria.FunzioniNumeriche.ToDecimal(incentivo.PercentualeImponibilprineVane);
                contributi = Libreria.FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane.Value * percentuale / 100, 2);
            }

            if (incentivo.swSottrazioneDSUD.GetValueOrDefault())
                contributi -= Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.DecontribuzioneSUD);

            if (incentivo.swControlloMassimale.GetValueOrDefault())
            {
                decimal massimale = 0;
                if (rapporto.IncentivoTipo == incentivo.Codice)
                    massimale = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto);
                else
                    massimale = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto2);

                if (massimale != 0)
                {
                    // For the overall cap, only months strictly before annomese count as used, so
                    // rerunning the current month does not reduce bridator own allowance.
                    decimal residuo = massimale - GetutilizzoIncentivo(rapporto.Id, annomese, codiceincentivo);
                    if (residuo < 0)
                        residuo = 0;
                    if (contributi > residuo)
                        contributi = residuo;
                }
            }
            else if (incentivo.swControlloMassimaleMese.GetValueOrDefault())
            {
                decimal massimale = 0;
                if (rapporto.IncentivoTipo == incentivo.Codice)
                    massimale = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto);
                else
                    massimale = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto2);

                if (massimale != 0)
                {
                    // For the monthly cap, only rows of the same annomese are counted.
                    decimal residuo = massimale - GetutilizzoIncentivoMese(rapporto.Id, annomese, codiceincentivo);
                    if (residuo < 0)
                        residuo = 0;
                    if (contributi > residuo)
                        contributi = residuo;
                }
            }

            // The start month is split only when employment began after day 1. Otherwise the whole
            // month's contributions go to the current incentive year in a single call.
            if (mesecorrente != dataInizio.Month || (mesecorrente == dataInizio.Month && dataInizio.Day == 1))
            {
                if (mesecorrente == dataFine.Month && annocorrente == dataFine.Year)
                    giorni = dataFine.Day;

                CalcolaIncentivo(incentivo, rapporto, cedolino, anno, annomese, giorni, ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributiPrecedenti = 0;

                if (annocorrente != dataInizio.Year &&
                    (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) || cedolino.TipoCedolino.Tipo != "O"))
                {
                    // Days before the start day in bridator anniversary month still belong to the
                    // previous incentive year. They are booked under anno - 1, and contributions
                    // are split in proportion to GiorniDetrazioni. Example: start day 10,
                    // GiorniDetrazioni 26, contributi 260 gives giorni 9 and a previous share of
                    // 90.00.
                    giorni = dataInizio.Day - 1;
                    if (mesecorrente == dataFine.Month && annocorrente == dataFine.Year && dataFine.Day < dataInizio.Day)
                        giorni = dataFine.Day;

                    if (Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributiPrecedenti = contributi;
                    else
                        contributiPrecedenti = Libreria.FunzioniNumeriche.Arrotonda(contributi * giorni / cedolino.GiorniDetrazioni.Value, 2);

                    CalcolaIncentivo(incentivo, rapporto, cedolino, anno - 1, annomese, giorni, ref incentivocorrente, ref incentivocredito, contributiPrecedenti);
                }

                // These are the days from the start day to month end, counted inclusively. A
                // 29-day month loses one more day. In the base year the split branch cannot be
                // reached (anno is 1 and dataInizio.Year equals annocorrente), so nothing goes to
                // a previous year and contributiPrecedenti stays 0.
                giorni = DateTime.DaysInMonth(annocorrente, mesecorrente) - dataInizio.Day + 1;
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    giorni--;

                // If the incentive ends before the start day in this month, no current-year share
                // remains.
                if (mesecorrente == dataFine.Month && annocorrente == dataFine.Year && dataFine.Day < dataInizio.Day)
                    return;

                if (mesecorrente == dataFine.Month && annocorrente == dataFine.Year)
                    giorni = dataFine.Day - dataInizio.Day + 1;

                // The remainder after the previous-year share goes to the current year, so
                // together the two calls never book more than contributi.
                decimal contributiCorrenti = contributi - contributiPrecedenti;
                CalcolaIncentivo(incentivo, rapporto, cedolino, anno, annomese, giorni, ref incentivocorrente, ref incentivocredito, contributiCorrenti);
            }
        }

        private decimal GetutilizzoIncentivo(int idrapporto, int annomese, string codiceincentivo)
        {
            decimal result = 0;
            using (var DNROC = new LibreriaDBContext())
            {
                var lista = DNROC.rapportilavoroincentivi.Where(Tinc =>
                    Tinc.IdRapportoLavoro == idrapporto &&
                    Tinc.AnnoMese < annomese &&
                    Tinc.Codice == codiceincentivo);

                // Past usage is the sum of current and arrears amounts. With no matching rows the
                // total is 0.
                result = Libreria.FunzioniNumeriche.ToDecimal(lista.Sum(z => z.ImportoCorrente)) +
                         Libreria.FunzioniNumeriche.ToDecimal(lista.Sum(z => z.ImportoArretrati));
            }

            return result;
        }

        private decimal GetutilizzoIncentivoMese(int idrapporto, int annomese, string codiceincentivo)
        {
            decimal result = 0;
            using (var DNROC = new LibreriaDBContext())
            {
                var lista = DNROC.rapportilavoroincentivi.Where(Tinc =>
                    Tinc.IdRapportoLavoro == idrapporto &&
                    Tinc.AnnoMese == annomese &&
                    Tinc.Codice == codiceincentivo);

                result = Libreria.FunzioniNumeriche.ToDecimal(lista.Sum(z => z.ImportoCorrente)) +
                         Libreria.FunzioniNumeriche.ToDecimal(lista.Sum(z => z.ImportoArretrati));
            }

            return result;
        }

        private void CalcolaIncentivo(Incentiviinps incentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            string codiceincentivo = incentivo.Codice;

            using (var DNROC = new LibreriaDBContext())
            {
                // There is one row per relationship, incentive year, month and code. Repeated
                // calls for the same key add to the same row instead of making duplicates.
                var ri = DNROC.rapportilavoroincentivi.FirstOrDefault(x =>
                    x.IdRapportoLavoro == rapporto.Id &&
                    x.Anno == anno &&
                    x.AnnoMese == annomese &&
                    x.Codice == codiceincentivo);

                if (ri == null)
                {
                    ri = new rapportilavoroincentivi
                    {
                        IdRapportoLavoro = rapporto.Id,
                        Anno = anno,
                        AnnoMese = annomese,
                        Codice = codiceincentivo
                    };
                }

                // Soglia is set only the first time the row is filled. Later calls in the same
                // month keep the first threshold. A nonzero giornimese uses the daily rate capped
                // at the monthly one.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(ri.Soglia))
                {
                    ri.Soglia = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(incentivo.SogliaMese) * cedolino.PercentualePartTime.Value / 100, 2);

                    if (giornimese != 0)
                    {
                        ri.Soglia = Libreria.FunzioniNumeriche.ToDecimal(incentivo.SogliaGG) * giornimese * cedolino.PercentualePartTime / 100;
                        if (ri.Soglia > Libreria.FunzioniNumeriche.ToDecimal(incentivo.SogliaMese))
                            ri.Soglia = Libreria.FunzioniNumeriche.ToDecimal(incentivo.SogliaMese);
                    }
                }

                // Full contributions build up across calls. ImportoCorrente already booked is
                // subtracted next, so spettante is only the increment still due under the
                // threshold.
                ri.ContributiPieni = Libreria.FunzioniNumeriche.AggiungiValore(ri.ContributiPieni, contributi);

                decimal? importoCorrente = ri.ImportoCorrente;
                decimal? contributiPieni = ri.ContributiPieni;
                decimal? massimo = null;

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(ri.Soglia))
                {
                    massimo = ri.Soglia;
                    if (contributiPieni < massimo)
                        massimo = contributiPieni;
                }
                else
                {
                    massimo = contributiPieni;
                }

                // Amounts already booked this month under GECO, GAPP or GALT reduce what this
                // incentive can still take.
                if (incentivo.swSottrazioneGECO.GetValueOrDefault())
                {
                    var altriIncentivi = DNROC.rapportilavoroincentivi.Where(x =>
                        x.IdRapportoLavoro == rapporto.Id &&
                        x.Anno == anno &&
                        x.AnnoMese == annomese &&
                        (x.Codice == "GECO" || x.Codice == "GAPP" || x.Codice == "GALT"));

                    importoCorrente = Libreria.FunzioniNumeriche.AggiungiValore(importoCorrente, altriIncentivi.Sum(x => x.ImportoCorrente));
                }

                decimal spettante = Libreria.FunzioniNumeriche.ToDecimal(Libreria.FunzioniNumeriche.SottraiValore(massimo, importoCorrente));

                // This limits each call to one twelfth of the stated annual amount. Example: 6000
                // / 12 = 500.00.
                if (incentivo.swDodicesimo.GetValueOrDefault())
                {
                    decimal dodicesimo = 0;
                    if (rapporto.IncentivoTipo == incentivo.Codice)
                        dodicesimo = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto) / 12, 2);
                    else
                        dodicesimo = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto2) / 12, 2);

                    if (spettante > dodicesimo)
                        spettante = dodicesimo;
                }
                else if (incentivo.Codice == "RDCP")
                {
                    if (rapporto.IncentivoTipo == incentivo.Codice)
                        spettante = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto);
                    else
                        spettante = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto2);
                }

                // Zero or negative results leave ImportoCorrente unchanged. A row with only
                // ContributiPieni may still be saved.
                if (spettante > 0)
                    ri.ImportoCorrente = Libreria.FunzioniNumeriche.AggiungiValore(ri.ImportoCorrente, spettante);

                if (ri.Id == 0)
                    DNROC.rapportilavoroincentivi.Add(ri);

                Libreria.GestioneDB.Salvadati(DNROC);

                // The row's full ImportoCorrente is added, not just spettante. Two calls on the
                // same key add earlier amounts again. incentivocredito is never changed here.
                incentivocorrente += Libreria.FunzioniNumeriche.ToDecimal(ri.ImportoCorrente);
            }
        }

        internal string GetCodiciFiscali(int idanagrafica, int anno, int mese, string codiceDm)
        {
            // This is the last day of the month. Only children born by then are listed.
            DateTime datafinemese = new DateTime(anno, mese, 1).AddMonths(1).AddDays(-1);
            string result = string.Empty;

            // ELA2 lists two children, any other code three. The youngest come first because of
            // the descending birth-date order. codici[i] throws if fewer children qualify.
            int numeroFigli = 3;
            if (codiceDm == "ELA2")
                numeroFigli = 2;

            using (var DNROC = new LibreriaDBContext())
            {
                var codici = (from Tfam in DNROC.anagraficafamiliari
                              where
                                  Tfam.IdAnagrafica == idanagrafica &&
                                  Tfam.Tipo == "F" &&
                                  Tfam.anagrafica_IdAnagraficaFamiliare.DataNascita != null &&
                                  Tfam.anagrafica_IdAnagraficaFamiliare.DataNascita <= datafinemese
                              orderby Tfam.anagrafica_IdAnagraficaFamiliare.DataNascita descending
                              select Tfam.anagrafica_IdAnagraficaFamiliare.CodiceFiscale).ToList();

                for (int i = 0; i < numeroFigli; i++)
                {
                    if (result != string.Empty)
                        result += "|";
                    // Codes are joined with "|" and have no trailing separator.
                    result += codici[i];
                }
            }

            return result;
        }

        internal void CorreggiImponibileM900(int id, int imposol)
        {

            using (var DNROC = new LibreriaDBContext())
            {

                // A missing id is ignored without error.
                var ut = DNROC.uniemenstag.FirstOrDefault(x => x.Id == id);

                if (ut != null)
                {
                    ut.Imponibile = imposol;
                    DNROC.SaveChanges();
                }

            }
        }

        internal void AggiornaDecontribuzioneIncapiente(int idcedolinipiede, decimal capienza)
        {

            using (var DNROC = new LibreriaDBContext())
            {

                // First throws if the footer id does not exist. It is not silently skipped.
                var uc = DNROC.cedolinipiede.First(x => x.Id == idcedolinipiede);
                uc.DecontribuzioneSUD = capienza;

                DNROC.SaveChanges();

            }

        }
    }
}
