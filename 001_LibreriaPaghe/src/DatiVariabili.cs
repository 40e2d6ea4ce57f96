/*
 * Fills one object with fixed monetary amounts chosen by year and month, plus 13 monthly
 * coefficients read from the database for that year. All the work happens in the constructor, in a
 * set order. First come the figures shared by every year, then a switch on the year sets the rest,
 * with July onward picking a second pair of INAIL amounts in most years. Then the assistance
 * ceiling is set, and last the coefficient array is built and filled from the database. Instances
 * share no state, so creating one needs the database to be reachable.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Linq;

namespace LibreriaPaghe
{
    /// <summary>
    /// Each instance is an independent snapshot. Every property has a public setter, so a caller
    /// can overwrite any amount after construction without touching the year tables below.
    /// </summary>
    public class DatiVariabili
    {
        public decimal ContributoIvsTfr { get; set; }
        public decimal AbbattimentoTfr { get; set; }
        /// <summary>
        /// Set once in the constructor before the year switch, so this and the annual deduction
        /// below hold the same value whatever year or month is passed.
        /// </summary>
        public decimal DetrazioneTfrStagionali { get; set; }
        public decimal DetrazioneTfrAnnuale { get; set; }
        public decimal ContributoApprendista { get; set; }
        public decimal LimiteIvsAggiuntivo { get; set; }
        /// <summary>
        /// Properties not assigned by the chosen case keep the decimal default of 0. For 2010 and
        /// 2011, MinimaleAgricoli, MinimaleSoci and the three dirigente or impiegati minimums stay
        /// 0. For 2012, only the impiegati, agricultural dirigente and dirigente minimums stay 0.
        /// </summary>
        public decimal MinimaleINPS { get; set; }
        public decimal MinimaleAgricoli { get; set; }
        public decimal MinimaleAgricoliImpiegati { get; set; }
        public decimal MinimaleAgricoliDirigente { get; set; }
        public decimal MinimaleDirigente { get; set; }
        public decimal MinimaleSoci { get; set; }
        public decimal MassimaleIvs { get; set; }
        public decimal MassimaleCig1 { get; set; }
        public decimal MassimaleCig2 { get; set; }
        /// <summary>
        /// From 2022 onward this is set to 99999.99 and MassimaleCig1 equals MassimaleCig2.
        /// Whichever of the two ceilings is chosen, the amount is then the same.
        /// </summary>
        public decimal LimiteMassimaleCig2 { get; set; }
        /// <summary>
        /// Together with MassimaleInail, this is the only pair that depends on the month. Every
        /// other amount depends on the year alone.
        /// </summary>
        public decimal MinimaleInail { get; set; }
        public decimal MassimaleInail { get; set; }
        public decimal LimiteEsenzionePrevidenzaComplementare { get; set; }
        public decimal LimiteMaternitaEnte { get; set; }
        /// <summary>
        /// Indexed directly by month number, with 13 slots so that index 12 is valid and index 0 is
        /// also present. It is filled at the end of the constructor from rows whose Anno matches
        /// the year.
        /// </summary>
        public decimal[] CoefficientiRivalutazione { get; set; }
        /// <summary>
        /// Stays 0 for 2010, 2011 and 2012, because those cases never assign it.
        /// </summary>
        public decimal ContributoLicenziamento { get; set; }
        /// <summary>
        /// Assigned after the switch, so it does not vary with the year or the month.
        /// </summary>
        public decimal MassimaleContributiAssistenziali { get; set; }

        /// <summary>
        /// Takes the year and the month as plain integers and checks neither. Any year without its
        /// own case gets the default case. Any month below 7, including 0 or a negative number,
        /// takes the first-half INAIL branch. The month has no effect on the database query, which
        /// loads all months of the year.
        /// </summary>
        public DatiVariabili(int anno, int mese)
        {
            // These six values come before the switch and no case changes them, so they are the
            // same for every year.
            ContributoIvsTfr = 0.50m;
            AbbattimentoTfr = 309.87m;
            DetrazioneTfrAnnuale = 70;
            DetrazioneTfrStagionali = 61.97m;
            ContributoApprendista = 5.84m;
            LimiteEsenzionePrevidenzaComplementare = 5164.57m;

            // The year picks a block of assignments. Each case ends with break, and only 2010
            // falls through into 2011, so those two years share one block.
            switch (anno)
            {
                case 2010:
                case 2011:
                    MinimaleINPS = 44.49m;
                    LimiteIvsAggiuntivo = 43042m;
                    MassimaleIvs = 93622m;
                    MassimaleCig1 = 853.84m;
                    MassimaleCig2 = 1026.24m;
                    LimiteMassimaleCig2 = 1961.80m;
                    LimiteMaternitaEnte = 1946.88m;
                    // A month of 7 or more picks the second pair of INAIL amounts. For example,
                    // (2011, 7) gives 14456.70 and 26847.60, while (2011, 6) gives 14349.30 and
                    // 26648.70.
                    if (mese >= 7)
                    {
                        MinimaleInail = 14456.70m;
                        MassimaleInail = 26847.60m;
                    }
                    else
                    {
                        MinimaleInail = 14349.30m;
                        MassimaleInail = 26648.70m;
                    }
                    break;

                case 2012:
                    MinimaleINPS = 45.70m;
                    MinimaleAgricoli = 40.65m;
                    MinimaleSoci = 25.40m;
                    LimiteIvsAggiuntivo = 44204m;
                    MassimaleIvs = 96149m;
                    MassimaleCig1 = 876.89m;
                    MassimaleCig2 = 1053.95m;
                    LimiteMassimaleCig2 = 2014.77m;
                    LimiteMaternitaEnte = 1999.45m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 15514.80m;
                        MassimaleInail = 28813.20m;
                    }
                    else
                    {
                        MinimaleInail = 14681.10m;
                        MassimaleInail = 27264.00m;
                    }
                    break;

                // From this year on, the first-half INAIL pair repeats the previous year's
                // second-half pair. For example, 2013 months 1 to 6 get 15514.80 and 28813.20,
                // which are 2012's July-onward figures.
                case 2013:
                    MinimaleINPS = 47.07m;
                    MinimaleAgricoli = 41.87m;
                    MinimaleAgricoliImpiegati = 54.94m;
                    MinimaleAgricoliDirigente = 105.32m;
                    MinimaleDirigente = 130.20m;
                    MinimaleSoci = 26.15m;
                    LimiteIvsAggiuntivo = 45530m;
                    MassimaleIvs = 99034m;
                    MassimaleCig1 = 903.20m;
                    MassimaleCig2 = 1085.57m;
                    LimiteMassimaleCig2 = 2075.21m;
                    LimiteMaternitaEnte = 2059.39m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 15983.10m;
                        MassimaleInail = 29682.90m;
                    }
                    else
                    {
                        MinimaleInail = 15514.80m;
                        MassimaleInail = 28813.20m;
                    }
                    ContributoLicenziamento = 483.80m;
                    break;

                case 2014:
                    MinimaleINPS = 47.58m;
                    MinimaleAgricoli = 42.33m;
                    MinimaleAgricoliImpiegati = 55.54m;
                    MinimaleAgricoliDirigente = 105.32m;
                    MinimaleDirigente = 131.63m;
                    MinimaleSoci = 26.44m;
                    LimiteIvsAggiuntivo = 46031m;
                    MassimaleIvs = 100123m;
                    MassimaleCig1 = 913.14m;
                    MassimaleCig2 = 1097.51m;
                    LimiteMassimaleCig2 = 2098.04m;
                    LimiteMaternitaEnte = 2082.08m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 16163.70m;
                        MassimaleInail = 30018.30m;
                    }
                    else
                    {
                        MinimaleInail = 15983.10m;
                        MassimaleInail = 29682.90m;
                    }
                    ContributoLicenziamento = 489.61m;
                    break;

                case 2015:
                    MinimaleINPS = 47.68m;
                    MinimaleAgricoli = 42.41m;
                    MinimaleAgricoliImpiegati = 55.65m;
                    MinimaleAgricoliDirigente = 105.53m;
                    MinimaleDirigente = 131.89m;
                    MinimaleSoci = 26.49m;
                    LimiteIvsAggiuntivo = 46123m;
                    MassimaleIvs = 100324m;
                    MassimaleCig1 = 914.96m;
                    MassimaleCig2 = 1099.70m;
                    LimiteMassimaleCig2 = 2102.24m;
                    LimiteMaternitaEnte = 2086.24m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 16195.20m;
                        MassimaleInail = 30076.80m;
                    }
                    else
                    {
                        MinimaleInail = 16163.70m;
                        MassimaleInail = 30018.30m;
                    }
                    ContributoLicenziamento = 490.64m;
                    break;

                // 2016 and 2017 set the same figures in every field except through their own
                // assignments line by line. Both INAIL branches here hold 16195.20 and 30076.80,
                // so the month gives the same pair.
                case 2016:
                    MinimaleINPS = 47.68m;
                    MinimaleAgricoli = 42.41m;
                    MinimaleAgricoliImpiegati = 55.65m;
                    MinimaleAgricoliDirigente = 105.53m;
                    MinimaleDirigente = 131.89m;
                    MinimaleSoci = 26.49m;
                    LimiteIvsAggiuntivo = 46123m;
                    MassimaleIvs = 100324m;
                    MassimaleCig1 = 914.96m;
                    MassimaleCig2 = 1099.70m;
                    LimiteMassimaleCig2 = 2102.24m;
                    LimiteMaternitaEnte = 2086.24m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 16195.20m;
                        MassimaleInail = 30076.80m;
                    }
                    else
                    {
                        MinimaleInail = 16195.20m;
                        MassimaleInail = 30076.80m;
                    }
                    ContributoLicenziamento = 489.95m;
                    break;

                case 2017:
                    MinimaleINPS = 47.68m;
                    MinimaleAgricoli = 42.41m;
                    MinimaleAgricoliImpiegati = 55.65m;
                    MinimaleAgricoliDirigente = 105.53m;
                    MinimaleDirigente = 131.89m;
                    MinimaleSoci = 26.49m;
                    LimiteIvsAggiuntivo = 46123m;
                    MassimaleIvs = 100324m;
                    MassimaleCig1 = 914.96m;
                    MassimaleCig2 = 1099.70m;
                    LimiteMassimaleCig2 = 2102.24m;
                    LimiteMaternitaEnte = 2086.24m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 16195.20m;
                        MassimaleInail = 30076.80m;
                    }
                    else
                    {
                        MinimaleInail = 16195.20m;
                        MassimaleInail = 30076.80m;
                    }
                    ContributoLicenziamento = 489.95m;
                    break;

                case 2018:
                    MinimaleINPS = 48.20m;
                    MinimaleAgricoli = 42.88m;
                    MinimaleAgricoliImpiegati = 56.26m;
                    MinimaleAgricoliDirigente = 106.69m;
                    MinimaleDirigente = 133.34m;
                    MinimaleSoci = 26.78m;
                    LimiteIvsAggiuntivo = 46630m;
                    MassimaleIvs = 101427m;
                    MassimaleCig1 = 925.03m;
                    MassimaleCig2 = 1111.80m;
                    LimiteMassimaleCig2 = 2125.36m;
                    LimiteMaternitaEnte = 2109.19m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 16373.70m;
                        MassimaleInail = 30408.30m;
                    }
                    else
                    {
                        MinimaleInail = 16195.20m;
                        MassimaleInail = 30076.80m;
                    }
                    ContributoLicenziamento = 495.34m;
                    break;

                case 2019:
                    MinimaleINPS = 48.74m;
                    MinimaleAgricoli = 43.36m;
                    MinimaleAgricoliImpiegati = 56.88m;
                    MinimaleAgricoliDirigente = 107.86m;
                    MinimaleDirigente = 134.81m;
                    MinimaleSoci = 27.07m;
                    LimiteIvsAggiuntivo = 47143m;
                    MassimaleIvs = 102543m;
                    MassimaleCig1 = 935.21m;
                    MassimaleCig2 = 1124.04m;
                    LimiteMassimaleCig2 = 2148.74m;
                    LimiteMaternitaEnte = 2132.39m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 16554.30m;
                        MassimaleInail = 30743.70m;
                    }
                    else
                    {
                        MinimaleInail = 16373.70m;
                        MassimaleInail = 30408.30m;
                    }
                    ContributoLicenziamento = 500.79m;
                    break;

                case 2020:
                    MinimaleINPS = 48.98m;
                    MinimaleAgricoli = 43.58m;
                    MinimaleAgricoliImpiegati = 57.16m;
                    MinimaleAgricoliDirigente = 108.40m;
                    MinimaleDirigente = 135.48m;
                    MinimaleSoci = 27.21m;
                    LimiteIvsAggiuntivo = 47379m;
                    MassimaleIvs = 103055m;
                    MassimaleCig1 = 939.89m;
                    MassimaleCig2 = 1129.66m;
                    LimiteMassimaleCig2 = 2159.48m;
                    LimiteMaternitaEnte = 2143.05m;

                    if (mese >= 7)
                    {
                        MinimaleInail = 16636.20m;
                        MassimaleInail = 30895.80m;
                    }
                    else
                    {
                        MinimaleInail = 16554.30m;
                        MassimaleInail = 30743.70m;
                    }
                    ContributoLicenziamento = 503.29m;
                    break;

                // 2021 has no month test. Every month gets 17448.90 and 32405.10, and these same
                // figures reappear as the first-half pair of 2022.
                case 2021:
                    MinimaleINPS = 48.98m;
                    MinimaleAgricoli = 43.58m;
                    MinimaleAgricoliImpiegati = 57.16m;
                    MinimaleAgricoliDirigente = 108.40m;
                    MinimaleDirigente = 135.48m;
                    MinimaleSoci = 27.21m;
                    LimiteIvsAggiuntivo = 47379m;
                    MassimaleIvs = 103055m;
                    MassimaleCig1 = 939.89m;
                    MassimaleCig2 = 1129.66m;
                    LimiteMassimaleCig2 = 2159.48m;
                    LimiteMaternitaEnte = 2143.05m;
                    MinimaleInail = 17448.90m;
                    MassimaleInail = 32405.10m;
                    ContributoLicenziamento = 503.29m;
                    break;

                case 2022:
                    MinimaleINPS = 49.91m;
                    MinimaleAgricoli = 44.41m;
                    MinimaleAgricoliImpiegati = 58.25m;
                    MinimaleAgricoliDirigente = 110.46m;
                    MinimaleDirigente = 138.05m;
                    MinimaleSoci = 27.73m;
                    LimiteIvsAggiuntivo = 48279m;
                    MassimaleIvs = 105014m;
                    // From this case onward the two CIG ceilings are assigned the same amount.
                    // Under 2022, for example, both are 1151.12.
                    MassimaleCig1 = 1151.12m;
                    MassimaleCig2 = 1151.12m;
                    LimiteMassimaleCig2 = 99999.99m;
                    LimiteMaternitaEnte = 2183.77m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 17780.70m;
                        MassimaleInail = 33021.30m;
                    }
                    else
                    {
                        MinimaleInail = 17448.90m;
                        MassimaleInail = 32405.10m;
                    }
                    ContributoLicenziamento = 557.92m;
                    break;

                // Worked example: new DatiVariabili(2023, 7) yields MinimaleInail 19221.30 and
                // MassimaleInail 35696.70. With month 6 it yields 17780.70 and 33021.30, which
                // match 2022's second half.
                case 2023:
                    MinimaleINPS = 53.95m;
                    MinimaleAgricoli = 48.01m;
                    MinimaleAgricoliImpiegati = 62.97m;
                    MinimaleAgricoliDirigente = 119.41m;
                    MinimaleDirigente = 149.23m;
                    MinimaleSoci = 29.98m;
                    LimiteIvsAggiuntivo = 52190m;
                    MassimaleIvs = 113520m;
                    MassimaleCig1 = 1244.36m;
                    MassimaleCig2 = 1244.36m;
                    LimiteMassimaleCig2 = 99999.99m;
                    LimiteMaternitaEnte = 2360.66m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 19221.30m;
                        MassimaleInail = 35696.70m;
                    }
                    else
                    {
                        MinimaleInail = 17780.70m;
                        MassimaleInail = 33021.30m;
                    }
                    ContributoLicenziamento = 603.11m;
                    break;

                case 2024:
                    MinimaleINPS = 56.87m;
                    MinimaleAgricoli = 50.60m;
                    MinimaleAgricoliImpiegati = 66.37m;
                    MinimaleAgricoliDirigente = 125.86m;
                    MinimaleDirigente = 157.29m;
                    MinimaleSoci = 31.60m;
                    LimiteIvsAggiuntivo = 55008m;
                    MassimaleIvs = 119650m;
                    MassimaleCig1 = 1311.56m;
                    MassimaleCig2 = 1311.56m;
                    LimiteMassimaleCig2 = 99999.99m;
                    LimiteMaternitaEnte = 2488.14m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 20258.70m;
                        MassimaleInail = 37623.30m;
                    }
                    else
                    {
                        MinimaleInail = 19221.30m;
                        MassimaleInail = 35696.70m;
                    }
                    ContributoLicenziamento = 635.67m;
                    break;

                // For 2025 both INAIL branches hold 20258.70 and 37623.30, the same as 2024's
                // second half. Every month of 2025 therefore gets one pair.
                case 2025:
                    MinimaleINPS = 57.32m;
                    MinimaleAgricoli = 51.00m;
                    MinimaleAgricoliImpiegati = 66.90m;
                    MinimaleAgricoliDirigente = 126.87m;
                    MinimaleDirigente = 158.55m;
                    MinimaleSoci = 31.85m;
                    LimiteIvsAggiuntivo = 55448m;
                    MassimaleIvs = 120607m;
                    MassimaleCig1 = 1322.05m;
                    MassimaleCig2 = 1322.05m;
                    LimiteMassimaleCig2 = 99999.99m;
                    LimiteMaternitaEnte = 2508.04m;
                    if (mese >= 7)
                    {
                        MinimaleInail = 20258.70m;
                        MassimaleInail = 37623.30m;
                    }
                    else
                    {
                        MinimaleInail = 20258.70m;
                        MassimaleInail = 37623.30m;
                    }
                    ContributoLicenziamento = 640.76m;
                    break;

                // Any year without bridator own case, earlier than 2010 or later than 2025, falls here
                // and gets the 2025 values, so an unknown year never leaves the amounts at zero.
                default:
                    //questo default viene eseguito fin quando non vengono approvate
                    //le tabelle per i nuovi anni.
                    MinimaleINPS = 57.32m;
                    // The amounts in this default block match the 2025 case field by field. A year
                    // such as 2030 or 2005 gets exactly what 2025 gets.
                    MinimaleAgricoli = 51.00m;
                    MinimaleAgricoliImpiegati = 66.90m;
                    MinimaleAgricoliDirigente = 126.87m;
                    MinimaleDirigente = 158.55m;
                    MinimaleSoci = 31.85m;
                    LimiteIvsAggiuntivo = 55448m;
                    MassimaleIvs = 120607m;
                    MassimaleCig1 = 1322.05m;
                    MassimaleCig2 = 1322.05m;
                    LimiteMassimaleCig2 = 99999.99m;
                    LimiteMaternitaEnte = 2508.04m;
                    // As in 2025, both branches assign the same INAIL pair, so in the default case
                    // the month does not change the result.
                    if (mese >= 7)
                    {
                        MinimaleInail = 20258.70m;
                        MassimaleInail = 37623.30m;
                    }
                    else
                    {
                        MinimaleInail = 20258.70m;
                        MassimaleInail = 37623.30m;
                    }
                    // Without this line the severance contribution would stay 0 for every year the
                    // switch does not list.
                    ContributoLicenziamento = 640.76m;
                    break;
            }

            //Massimali contributi assistenziali fissi
            if (FunzioniNumeriche.IsNullOrZero(MassimaleContributiAssistenziali))
                MassimaleContributiAssistenziali = 3615.20m;

            //Recupero delle rivalutazioni

            CoefficientiRivalutazione = new decimal[13];
            // All 13 slots start at 1 so a month with no database row leaves bridator amount unchanged
            // when multiplied; index 0 exists so that months can be stored by their own number, 1
            // to 12, and a row with Mese 0 would also land there.
            for (int i = 0; i <= 12; i++)
            {
                // Filled with 1 before the query, so any month with no row for the year keeps a
                // neutral coefficient. For example, if the table holds only Mese 3 with
                // Coefficiente 1.0123, slot 3 becomes 1.0123 and the other twelve slots stay 1.
                CoefficientiRivalutazione[i] = 1;
            }

            // A new context is opened for each instance and disposed at the end of the block. The
            // constructor does not catch errors, so a connection or query failure propagates out
            // of it and no object is returned.
            using (LibreriaDBContext ctx = new())
            {
                // Filters only by Anno, so every month's row for the year is read whatever value
                // mese has. The query runs as the loop enumerates it, inside the using block.
                foreach (krivalutzionetfr rivalutazioneTfr in ctx.krivalutzionetfr.Where(x => x.Anno == anno))
                {
                    // Mese is used directly as the array index. It must be between 0 and 12, or
                    // the assignment throws IndexOutOfRangeException. If two rows share the same
                    // Mese, the one enumerated last overwrites the earlier one.
                    CoefficientiRivalutazione[rivalutazioneTfr.Mese] = rivalutazioneTfr.Coefficiente;
                }
            }
        }
    }
}
