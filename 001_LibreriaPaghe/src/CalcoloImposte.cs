/*
 * Computes national, regional and municipal income tax on a taxable amount the caller passes in.
 * It also finds a person's tax residence for a date and works out a deduction on severance-pay
 * tax. Each tax method opens its own LibreriaFilesContext and reads the rate rows for the
 * requested year, or for the most recent earlier year that has rows. It applies those rows to the
 * amount and keeps no state between calls. Bracket amounts are rounded to two decimals one by one
 * and then added, so a total can differ by cents from rounding once at the end.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using System.Collections.ObjectModel;
using System.Linq.Expressions;

namespace LibreriaPaghe
{
    public static class CalcoloImposte
    {
        //**********************************************************************************
        // Calcolo dell'imposta ordinaria Irpef (imponibile passato diviso per il movimento dello stipendio (quindi ameno/mensile))
        public static decimal ImpostaOrdinaria(int anno, TipoCalcolo tipocalcolo, decimal imponibile)
        {
            decimal imposta = 0;
            int annodecorrenza = 0;
            // The enum's integer value divides each annual bracket ceiling when the calculation is
            // not annual: a value of n turns a 15,000 ceiling into 15,000 / n, so 1,250 for n =
            // 12.
            int movimentocalcolo = (int)tipocalcolo;

            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                // Rows for every year up to anno are loaded in year order, so the last row gives
                // the most recent year in force; with no rows at all the method returns 0.
                ObservableCollection<irpefordinaria> irpefordinaria = new ObservableCollection<irpefordinaria>(context.irpefordinaria.Where(x => x.Anno <= anno).OrderBy(o => o.Anno));
                if (irpefordinaria.Count > 0)
                {
                    annodecorrenza = irpefordinaria.Last().Anno;
                    // Only that year's rows are kept, sorted by ceiling ascending, because the
                    // loop treats each bracket as starting where the previous one ended.
                    irpefordinaria = new ObservableCollection<irpefordinaria>(irpefordinaria.Where(x => x.Anno == annodecorrenza).OrderBy(o => o.Reddito));
                    // Holds the ceiling of the last fully taxed bracket, which is the lower bound
                    // of the next one; it starts at 0.
                    decimal redditoapplicazione = 0;
                    decimal redditoriferimento = 0;
                    decimal aliquotacorrente = 0;
                    foreach (var item in irpefordinaria)
                    {
                        aliquotacorrente = item.Aliquota;
                        if (tipocalcolo == TipoCalcolo.Annuale)
                            redditoriferimento = item.Reddito;
                        else
                            redditoriferimento = item.Reddito / movimentocalcolo;
                        // The loop stops at the first bracket whose ceiling reaches the taxable
                        // amount, leaving aliquotacorrente at that bracket's rate for the
                        // remainder step; an amount exactly equal to a ceiling is taxed entirely
                        // within that bracket.
                        if (imponibile <= redditoriferimento)
                            break;
                        // Each full bracket below the taxable amount is taxed and rounded on bridator
                        // own, so the total is a sum of per-bracket roundings. Example: brackets
                        // 15,000 at 23% and 28,000 at 25%, taxable 20,000 gives 3,450 + 5,000 ×
                        // 25% = 4,700.
                        imposta += Math.Round((redditoriferimento - redditoapplicazione) * item.Aliquota / 100, 2);
                        redditoapplicazione = redditoriferimento;
                    }
                    // The remainder above the last full bracket takes the rate of the bracket
                    // where the loop stopped; if the loop runs out, the last bracket's rate
                    // applies to all income above bridator ceiling.
                    imposta += Math.Round((imponibile - redditoapplicazione) * aliquotacorrente / 100, 2);
                }
            }
            return imposta;
        }
        //**********************************************************************************
        // Calcolo dell'imposta regionale (imponibile passato diviso per il movimento dello stipendio (quindi ameno/mensile))
        public static decimal ImpostaRegionale(int anno, int idregione, decimal imponibile, NucleoFamiliare nucleofamiliare)
        {
            decimal imposta = 0;
            // Read once. Where a row has an AliquotaHandicap, this flag makes that rate replace
            // the one held in aliquotacorrente.
            bool swhandicap = nucleofamiliare.swHandicap;
            int annodecorrenza = 0;
            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                // Same year selection as the ordinary tax, restricted to the region. With no rows
                // the bracket tax stays 0, but the deduction lookup below still runs.
                ObservableCollection<irpefregionale> irpefregionale = new ObservableCollection<irpefregionale>(context.irpefregionale.Where(x => x.IdRegioni == idregione && x.Anno <= anno).OrderBy(o => o.Anno));
                if (irpefregionale.Count > 0)
                {
                    annodecorrenza = irpefregionale.Last().Anno;
                    irpefregionale = new ObservableCollection<irpefregionale>(irpefregionale.Where(x => x.Anno == annodecorrenza).OrderBy(o => o.Reddito));
                    // Se solo un reddito tutto allo stess aliquota (importo massimo scaglione)
                    irpefregionale irpefregionaleunscaglione = irpefregionale.First();
                    // When the first row's RedditoUnico is set and the taxable amount does not
                    // exceed it, the whole income is taxed at that row's rate with no brackets.
                    // For example, a 15,000 limit at 1.23% on 10,000 gives 123.00. A null
                    // RedditoUnico makes the lifted comparison false and leads to the bracket
                    // path.
                    if (imponibile <= irpefregionaleunscaglione.RedditoUnico && irpefregionaleunscaglione.RedditoUnico != null)
                    {
                        imposta = Math.Round(imponibile * irpefregionaleunscaglione.Aliquota / 100, 2);
                    }
                    else
                    {
                        decimal redditoapplicazione = 0;
                        bool swunico = false;
                        // Seeded from the first row but overwritten on every iteration, so only
                        // the flag of the bracket where the loop stops takes effect.
                        if (irpefregionale[0].swInteroImponibile == true)
                            swunico = true;
                        decimal redditoriferimento = 0;
                        decimal aliquotacorrente = 0;
                        foreach (var item in irpefregionale)
                        {
                            aliquotacorrente = item.Aliquota;
                            if (swhandicap && item.AliquotaHandicap != null)
                            {
                                aliquotacorrente = (decimal)item.AliquotaHandicap;
                            }
                            swunico = false;
                            if (item.swInteroImponibile == true)
                                swunico = true;
                            // Ceilings are used as stored, with no period divisor as in
                            // ImpostaOrdinaria.
                            redditoriferimento = item.Reddito;
                            // A zero ceiling marks the open top bracket and ends the loop, so bridator
                            // rate covers all remaining income.
                            if (imponibile <= redditoriferimento || redditoriferimento == 0)
                                break;
                            imposta += Math.Round((redditoriferimento - redditoapplicazione) * item.Aliquota / 100, 2);
                            redditoapplicazione = redditoriferimento;
                        }
                        // When the bracket where the loop stopped is flagged for the whole income,
                        // bridator rate replaces the progressive sum and is applied to the entire
                        // taxable amount.
                        if (swunico)
                            imposta = Math.Round(imponibile * aliquotacorrente / 100, 2);
                        else
                            imposta += Math.Round((imponibile - redditoapplicazione) * aliquotacorrente / 100, 2);
                    }
                }
                // Calcolo della detrazione (gestita solo la prima riga di detrazioni trovata)
                decimal detrazione = 0;
                // The deduction row is chosen on its own, as the region's most recent year up to
                // anno. Without such a row, no deduction is made and the result is not floored at
                // zero.
                irpefregionaledetrazioni? detrazioni = context.irpefregionaledetrazioni.Where(x => x.IdRegioni == idregione && x.Anno <= anno).OrderByDescending(o => o.Anno).FirstOrDefault();
                if (detrazioni != null)
                {
                    detrazione = detrazioni.DetrazioneBase.ToDecimal();
                    // The extra deduction applies only above LimiteDetrazioneUlteriore. With a
                    // limit of 15,000, a divisor of 5,000 and an extra amount of 100, a taxable
                    // amount of 17,500 gives a ratio of 0.5 and adds 50. At 20,000 or more it adds
                    // the full 100.
                    if (!detrazioni.DetrazioneUlteriore.IsNullOrZero() && imponibile > detrazioni.LimiteDetrazioneUlteriore)
                    {
                        decimal detrazioneulteriore = (decimal)detrazioni.DetrazioneUlteriore;
                        decimal diffimpdetrazione = imponibile - (decimal)detrazioni.LimiteDetrazioneUlteriore;
                        // The extra deduction is scaled down by the share of the span reached
                        // above bridator threshold; at a ratio of 1 or more it is granted in full.
                        decimal rapportoimporti = diffimpdetrazione / (decimal)detrazioni.DivisoreDetrazioneUlteriore;
                        if (rapportoimporti < 1)
                            detrazioneulteriore = Libreria.FunzioniNumeriche.Arrotonda(detrazioneulteriore * rapportoimporti, 2);
                        detrazione = detrazione + detrazioneulteriore;
                    }
                    decimal detrazionefigli = 0;
                    decimal detrazionesanitarie = 0;
                    // Child deductions are considered only while the taxable amount stays within
                    // LimiteFigli.
                    if (imponibile <= detrazioni.LimiteFigli)
                    {
                        DateTime datainizioanno = new DateTime(anno, 1, 1);
                        // Counts every family member with a positive CaricoFiscale whose
                        // dependency end date is unset or falls on or after 1 January of anno,
                        // whatever their Tipo.
                        int numfigli = nucleofamiliare.familiari.Count(x => x.CaricoFiscale != null && x.CaricoFiscale > 0 && (x.DataFineCaricoFiscale == null || x.DataFineCaricoFiscale >= datainizioanno));
                        // Child deductions are enabled when LimiteFigli is null or zero, or when
                        // the count reaches MinimoFigli.
                        bool abilitafigli = detrazioni.LimiteFigli.IsNullOrZero() || !(numfigli < detrazioni.MinimoFigli.ToInt());
                        if (abilitafigli)
                        {
                            if (!detrazioni.DetrazioneFigli.IsNullOrZero())
                            {
                                // Only members of Tipo "F" receive a deduction, and each one is
                                // scaled by the months of dependency and the percentage share
                                // carried.
                                foreach (var familiare in nucleofamiliare.familiari.Where(x => x.Tipo == "F"))
                                {
                                    if (!familiare.CaricoFiscale.IsNullOrZero())
                                    {
                                        int mesecaricabile = nucleofamiliare.CalcoloMesiCaricoRegionale(familiare);
                                        // A yearly amount of 240 for 6 months at a 50% share gives
                                        // 240 × 6 / 12 × 50 / 100 = 60.00. A disabled child uses
                                        // DetrazioneDisabili instead when that amount is non-zero.
                                        if (familiare.AnagraficaFamiliare.swInabile == true && !detrazioni.DetrazioneDisabili.IsNullOrZero())
                                            detrazionefigli += Libreria.FunzioniNumeriche.Arrotonda(((decimal)detrazioni.DetrazioneDisabili * mesecaricabile / 12 * (decimal)familiare.CaricoFiscale) / 100, 2);
                                        else
                                            detrazionefigli += Libreria.FunzioniNumeriche.Arrotonda(((decimal)detrazioni.DetrazioneFigli * mesecaricabile / 12 * (decimal)familiare.CaricoFiscale) / 100, 2);
                                    }
                                }
                            }
                        }
                    }

                    // All deductions are taken off the tax together, and the floor below keeps a
                    // large deduction from turning the tax negative.
                    imposta -= detrazione;
                    imposta -= detrazionefigli;
                    imposta -= detrazionesanitarie;

                    if (imposta < 0)
                        imposta = 0;
                }
            }
            return imposta;
        }
        //**********************************************************************************
        // Calcolo dell'imposta Comunale (simili addizionale) (imponibile passato diviso per il movimento dello stipendio (quindi ameno/mensile))
        public static decimal ImpostaComunale(int anno, string codicecomune, decimal imponibile)
        {
            decimal imposta = 0;
            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                // Takes the most recent row for the municipality with a year up to anno: rows are
                // sorted ascending and the last one is used. With no rows the result is 0.
                ObservableCollection<irpefcomunale> irpefcomunale = new ObservableCollection<irpefcomunale>(context.irpefcomunale.Where(x => x.CodiceComune == codicecomune && x.Anno <= anno).OrderBy(o => o.Anno));
                if (irpefcomunale.Count > 0)
                {
                    irpefcomunale commconsultato = irpefcomunale.Last();
                    // Rows dated before 2012 apply one rate to the whole income, chosen by the
                    // first ceiling that covers it. Aliquota1 is the default when the rate is flat
                    // or no ceiling matches.
                    if (commconsultato.Anno < 2012)
                    {
                        decimal aliquotadaapplicare = commconsultato.Aliquota1;
                        if (commconsultato.swAliquotaUnica == false)
                        {
                            if (commconsultato.Scaglione1 != null && imponibile <= commconsultato.Scaglione1)
                                aliquotadaapplicare = commconsultato.Aliquota1;
                            else if (commconsultato.Scaglione2 != null && imponibile <= commconsultato.Scaglione2 && commconsultato.Aliquota2 != null)
                                aliquotadaapplicare = (decimal)commconsultato.Aliquota2;
                            else if (commconsultato.Scaglione3 != null && imponibile <= commconsultato.Scaglione3 && commconsultato.Aliquota3 != null)
                                aliquotadaapplicare = (decimal)commconsultato.Aliquota3;
                            else if (commconsultato.Scaglione4 != null && imponibile <= commconsultato.Scaglione4 && commconsultato.Aliquota4 != null)
                                aliquotadaapplicare = (decimal)commconsultato.Aliquota4;
                            else if (commconsultato.Scaglione5 != null && imponibile <= commconsultato.Scaglione5 && commconsultato.Aliquota5 != null)
                                aliquotadaapplicare = (decimal)commconsultato.Aliquota5;
                        }
                        imposta = Math.Round(imponibile * aliquotadaapplicare / 100, 2);
                    }
                    else
                    {
                        // From 2012 on, an amount at or below Esenzione pays nothing. Above it the
                        // whole income is taxed, not only the excess.
                        if (commconsultato.Esenzione != null && imponibile <= commconsultato.Esenzione)
                        {
                            imposta = 0;
                        }
                        else
                        {
                            if (commconsultato.swAliquotaUnica)
                            {
                                // Flat rate on the whole amount, for example 20,000 at 0.8% gives
                                // 160.00.
                                imposta = Math.Round(imponibile * commconsultato.Aliquota1 / 100, 2);
                            }
                            else
                            {
                                // Progressive brackets: every lower bracket is taxed in full at
                                // its own rate and rounded separately, and the part above the last
                                // full ceiling takes the matching bracket's rate. With 15,000 at
                                // 0.5% and 28,000 at 0.7%, a taxable amount of 20,000 gives 75.00
                                // + 35.00 = 110.00.
                                if (commconsultato.swScaglioni == true)
                                {
                                    // Each level needs both its ceiling and its rate. An amount
                                    // above every defined ceiling matches no branch, and imposta
                                    // keeps the 0 it was given at the start.
                                    if (commconsultato.Scaglione1 != null && imponibile <= commconsultato.Scaglione1)
                                    {
                                        imposta = Math.Round(imponibile * commconsultato.Aliquota1 / 100, 2);
                                    }
                                    else if (commconsultato.Scaglione2 != null && imponibile <= commconsultato.Scaglione2 && commconsultato.Aliquota2 != null)
                                    {
                                        imposta = Math.Round((decimal)commconsultato.Scaglione1 * commconsultato.Aliquota1 / 100, 2) +
                                                    Math.Round((imponibile - (decimal)commconsultato.Scaglione1) * (decimal)commconsultato.Aliquota2 / 100, 2);
                                    }
                                    else if (commconsultato.Scaglione3 != null && imponibile <= commconsultato.Scaglione3 && commconsultato.Aliquota3 != null)
                                    {
                                        imposta = Math.Round((decimal)commconsultato.Scaglione1 * commconsultato.Aliquota1 / 100, 2) +
                                                  Math.Round(((decimal)commconsultato.Scaglione2 - (decimal)commconsultato.Scaglione1) * (decimal)commconsultato.Aliquota2 / 100, 2) +
                                                  Math.Round((imponibile - (decimal)commconsultato.Scaglione2) * (decimal)commconsultato.Aliquota3 / 100, 2);
                                    }
                                    else if (commconsultato.Scaglione4 != null && imponibile <= commconsultato.Scaglione4 && commconsultato.Aliquota4 != null)
                                    {
                                        imposta = Math.Round((decimal)commconsultato.Scaglione1 * commconsultato.Aliquota1 / 100, 2) +
                                                    Math.Round(((decimal)commconsultato.Scaglione2 - (decimal)commconsultato.Scaglione1) * (decimal)commconsultato.Aliquota2 / 100, 2) +
                                                    Math.Round(((decimal)commconsultato.Scaglione3 - (decimal)commconsultato.Scaglione2) * (decimal)commconsultato.Aliquota3 / 100, 2) +
                                                    Math.Round((imponibile - (decimal)commconsultato.Scaglione3) * (decimal)commconsultato.Aliquota4 / 100, 2);
                                    }
                                    else if (commconsultato.Scaglione5 != null && imponibile <= commconsultato.Scaglione5 && commconsultato.Aliquota5 != null)
                                    {
                                        imposta = Math.Round((decimal)commconsultato.Scaglione1 * commconsultato.Aliquota1 / 100, 2) +
                                                    Math.Round(((decimal)commconsultato.Scaglione2 - (decimal)commconsultato.Scaglione1) * (decimal)commconsultato.Aliquota2 / 100, 2) +
                                                    Math.Round(((decimal)commconsultato.Scaglione3 - (decimal)commconsultato.Scaglione2) * (decimal)commconsultato.Aliquota3 / 100, 2) +
                                                    Math.Round(((decimal)commconsultato.Scaglione4 - (decimal)commconsultato.Scaglione3) * (decimal)commconsultato.Aliquota4 / 100, 2) +
                                                    Math.Round((imponibile - (decimal)commconsultato.Scaglione4) * (decimal)commconsultato.Aliquota5 / 100, 2);
                                    }
                                }
                                else
                                {
                                    // One rate chosen by ceiling applies to the whole amount. Here
                                    // the default is 0 when no ceiling matches, whereas the
                                    // pre-2012 branch defaults to Aliquota1.
                                    decimal aliquotadaapplicare = 0;
                                    if (commconsultato.Scaglione1 != null && imponibile <= commconsultato.Scaglione1)
                                        aliquotadaapplicare = commconsultato.Aliquota1;
                                    else if (commconsultato.Scaglione2 != null && imponibile <= commconsultato.Scaglione2 && commconsultato.Aliquota2 != null)
                                        aliquotadaapplicare = (decimal)commconsultato.Aliquota2;
                                    else if (commconsultato.Scaglione3 != null && imponibile <= commconsultato.Scaglione3 && commconsultato.Aliquota3 != null)
                                        aliquotadaapplicare = (decimal)commconsultato.Aliquota3;
                                    else if (commconsultato.Scaglione4 != null && imponibile <= commconsultato.Scaglione4 && commconsultato.Aliquota4 != null)
                                        aliquotadaapplicare = (decimal)commconsultato.Aliquota4;
                                    else if (commconsultato.Scaglione5 != null && imponibile <= commconsultato.Scaglione5 && commconsultato.Aliquota5 != null)
                                        aliquotadaapplicare = (decimal)commconsultato.Aliquota5;

                                    imposta = Math.Round(imponibile * aliquotadaapplicare / 100, 2);
                                }
                            }
                        }
                    }
                }
            }
            return imposta;
        }
        //**********************************************************************************
        // Calcolo domicilio fiscale rapportato a un periodo
        public static string CercaDomicilio(Anagrafica anagrafica, ObservableCollection<Anagraficastorico> domicili, DateTime datariferimento)
        {
            // The registry's own ComuneLegale is the fallback result.
            string comune = anagrafica.ComuneLegale;
            // Among history rows whose end of validity is on or after the reference date, the one
            // with the latest end date wins. The start of validity is not checked.
            Anagraficastorico? domicilio = domicili
                .Where(x => x.DataFineValidita >= datariferimento)
                .OrderByDescending(o => o.DataFineValidita)
                .FirstOrDefault();
            // A matching history row with an empty ComuneLegale leaves the fallback in place.
            if (domicilio != null && !string.IsNullOrEmpty(domicilio.ComuneLegale))
                comune = domicilio.ComuneLegale;

            return comune;
        }
        /*******************************************************/
        public static string CercaDomicilio(int idanagrafica, DateTime datariferimento)
        {
            // This loads the registry data and bridator history through the provider, then applies the
            // same date rule as the overload above.
            Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(idanagrafica);
            ObservableCollection<Anagraficastorico> domicili = GestioneAnagraficaProvider.GetStorici(idanagrafica);
            return CercaDomicilio(anagrafica, domicili, datariferimento);
        }
        /*******************************************************/
        // Calcola la detrazione sul trattamento fiscale con ricalcolo sull'imposta
        public static decimal DetrazioneTfr(decimal detrazione, decimal redditoriferimento, decimal imposta)
        {
            decimal detrazionetfr = 0;
            // Up to 7,500 the caller's deduction is returned unchanged, subject only to the cap at
            // the end.
            if (redditoriferimento <= 7500)
                detrazionetfr = detrazione;
            else if (redditoriferimento <= 28_000)
            {
                // The deduction falls from 70 toward 50 across the 7,500 to 28,000 band. At 17,750
                // the ratio is 0.5, giving 50 + 10 = 60.00. At 20,000 the ratio of 0.390243…
                // becomes 0.3902, and 20 × 0.3902 rounds to 7.80, giving 57.80.
                decimal diff = (28_000 - redditoriferimento) / 20_500;
                // The ratio is truncated, not rounded, to four decimals before it is multiplied.
                diff = decimal.Truncate(diff * 10_000) / 10_000;
                detrazionetfr = 50 + Math.Round(20 * diff, 2);
            }

            else if (redditoriferimento < 30_000)
            {
                // Between 28,000 and 30,000 the deduction falls from 50 toward 0; 29,000 gives 0.5
                // and 25.00. From 30,000 up no branch matches and the deduction stays 0.
                decimal diff = (30_000 - redditoriferimento) / 2_000;
                diff = decimal.Truncate(diff * 10_000) / 10_000;
                detrazionetfr = Math.Round(50 * diff, 2);
            }

            // The deduction is capped at the tax it reduces, so the net tax is never negative.
            if (detrazionetfr > imposta)
                detrazionetfr = imposta;
            return detrazionetfr;
        }
    }
}
