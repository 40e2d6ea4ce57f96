/*
 * Payroll helpers as static functions whose only state is two lookup caches loaded on first use.
 * The date functions number Sunday-to-Saturday weeks within a year and map a week back to dates
 * clipped to one month. They also decide holidays from a fixed day-and-month table plus Easter
 * Monday computed from the year. OreGiornaliere splits a contract's weekly hours into the hours
 * worked on one given day. The incentive functions answer by code, either against a hard-coded
 * list or against tables that are loaded once and then kept for the life of the process.
 */
using Libreria;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Linq;
using System.Security.Cryptography;
using LibreriaPaghe.Model;
using GestioneAnagrafica;
using System.Collections.ObjectModel;

namespace LibreriaPaghe
{
    public static class Varie
    {
        /// <summary>
        /// Filled by IncentivoInfoagg on first use and reloaded whenever it is null or empty, so an
        /// empty load is retried on every call.
        /// </summary>
        private static ObservableCollection<Codicidm> listaCodicidm { get; set; }
        /// <summary>
        /// Shared by IncentivoNoSud and GetIncentivo; whichever runs first loads it, and once it is
        /// non-empty it is never refreshed.
        /// </summary>
        private static ObservableCollection<Incentiviinps> listaIncentiviinps { get; set; }

        /// <summary>
        /// Weeks run Sunday to Saturday. Days before the first Sunday form week 1 and the first
        /// full week is week 2, unless 1 January is itself a Sunday. For 2021, where 1 January is a
        /// Friday: 1 January gives 1, 3 January gives 2, 9 January gives 2 and 10 January gives 3.
        /// </summary>
        public static int SettimanaEmens(DateTime data)
        {
            DateTime startofyear = new DateTime(data.Year, 1, 1);
            //Stabilisco qual è il primo giorno dell'anno pari a domenica
            while (startofyear.DayOfWeek != DayOfWeek.Sunday)
            {
                startofyear = startofyear.AddDays(1);
            }
            int daynum = (int)data.Subtract(startofyear).Days + 1; //Quanti giorni sono passati da Domenica a oggi
            // Integer division truncates toward zero, so for the up to six days before the first
            // Sunday daynum lies between -5 and 0 and this gives 0.
            int weeknum = daynum / 7;
            if (weeknum == 0 && daynum < 0) weeknum--; //Nei giorni 01/01/2021, 02/01/2021, 03/01/2021 il risultato è <<weeknum = 0>> ma in realtà dovrebbe essere -1
            // For 1 January 2021 daynum is -1 and weeknum becomes -1 above. The remainder -1 is
            // non-zero, so weeknum goes back to 0, and the partial-week step below makes it 1.
            if ((daynum - ((int)daynum / 7 * 7)) != 0) weeknum++;  //Se il resto è <> 0 incremento di 1 il risultato
            if (startofyear.Day != 1) weeknum++;  //Se il 1 gennaio non cade di Domenica conto anche la settimana parziale finale
            return weeknum;
        }
        /// <summary>
        /// Inverse of SettimanaEmens for one month. Week n starts at 1 January plus (n-1)*7 days,
        /// moved back to its Sunday, and ends on the following Saturday; both ends are then clipped
        /// to the month. For 2021, week 1, January: 1 January steps back to 27 December 2020 and
        /// the end is 2 January, so the result is 1 to 2 January. The week is not checked against
        /// the month, so for a week after the month only datafine is clipped and datainizio ends up
        /// later than datafine.
        /// </summary>
        public static void PeriodoDaSettimanaEmens(int anno, int mese, int settimana, out DateTime datainizio, out DateTime datafine)
        {
            int daynum = (settimana - 1) * 7;
            DateTime InizioMese = new DateTime(anno, mese, 1);
            DateTime FineMese = InizioMese.AddMonths(1).AddDays(-1);
            datainizio = new DateTime(anno, 1, 1);
            datainizio = datainizio.AddDays(daynum);
            while (datainizio.DayOfWeek != DayOfWeek.Sunday) datainizio = datainizio.AddDays(-1);
            // Starting one day after the Sunday makes datafine always the Saturday six days later.
            datafine = datainizio.AddDays(1);
            while (datafine.DayOfWeek != DayOfWeek.Saturday) datafine = datafine.AddDays(1);
            //Se la settimana è a cavallo di due mesi prendo le date fino alla fine del mese richiesto. 
            if (datainizio < InizioMese) datainizio = InizioMese;
            if (datafine > FineMese) datafine = FineMese;

        }

        /// <summary>
        /// The patron day uses the same key as the fixed holidays, day*100+month, so 29 June must
        /// be passed as 2906; null skips this check.
        /// </summary>
        public static bool GiornoFestivo(DateTime giorno, int? giornopatrono)
        {
            bool sw = GiornoFestivo(giorno);
            if (giornopatrono != null)
            {
                int giornopat = giorno.Day * 100 + giorno.Month;
                if (giornopatrono == giornopat) sw = true;
            }
            return sw;
        }

        public static bool GiornoFestivo(DateTime giorno)
        {
            bool sw = false;
            // Day times 100 plus month gives one key per calendar date in any year, e.g. 15 August
            // gives 1508.
            int giornomese = giorno.Day * 100 + giorno.Month;
            switch (giornomese)
            {
                case 101: //capodanno
                    sw = true;
                    break;
                case 105: //primo maggio
                    sw = true;
                    break;
                case 111: //ognissanti
                    sw = true;
                    break;
                case 206: // festa della repubblica
                    sw = true;
                    break;
                case 601: // epifania
                    sw = true;
                    break;
                case 812: // immacolata
                    sw = true;
                    break;
                case 1508: // ferragosto
                    sw = true;
                    break;
                // These unlabelled cases are 25 April, 25 December and 26 December.
                case 2504:
                    sw = true;
                    break;
                case 2512:
                    sw = true;
                    break;
                case 2612:
                    sw = true;
                    break;

            }

            //controlla pasqua
            DateTime datapasqua = LunediAlbis(giorno.Year);
            // Only Easter Monday is checked. DateTime equality includes the time of day, so a
            // giorno that carries a time never matches here, while the fixed dates above still
            // match it.
            if (datapasqua == giorno) sw = true;

            return sw;

        }

        /// <summary>
        /// Derived from GiornoPasqua, so it has the same valid range of years.
        /// </summary>
        public static DateTime LunediAlbis(int anno)
        {
            return GiornoPasqua(anno).AddDays(1);
        }

        /// <summary>
        /// Gauss's Easter computation for the Gregorian calendar, with the constants 24 and 5
        /// fixed; those values hold for the years 1900 to 2099. resto4 and resto6 are Gauss's d and
        /// e, and Easter falls on 22 March + d + e. For 2024: resto is 10, resto1 is 0 and resto2
        /// is 1; resto4 is 214 % 30 = 4; resto5 is 33 and resto6 is 5. somma is then 9, which gives
        /// 31 March.
        /// </summary>
        public static DateTime GiornoPasqua(int anno)
        {
            int resto = anno % 19;
            int resto1 = anno % 4;
            int resto2 = anno % 7;
            int resto3 = (19 * resto) + 24;
            int resto4 = resto3 % 30;
            int resto5 = (5 + (2 * resto1) + (4 * resto2) + (6 * resto4));
            int resto6 = resto5 % 7;
            int somma = resto4 + resto6;
            int giorno = 0;
            int mese = 0;
            if (somma <= 9)
            {
                mese = 3;
                giorno = 31 - (9 - somma);
            }
            else
            {
                int risultato = somma - 9;
                // These are the two exceptions. A result of 26 April becomes 19 April, and 25
                // April with resto4 equal to 28 becomes 18 April.
                if (risultato == 26)
                {
                    giorno = 19;
                    mese = 4;
                }
                else if ((risultato == 25) && (resto4 == 28))
                {
                    giorno = 18;
                    mese = 4;
                }
                else
                {
                    giorno = risultato;
                    mese = 4;
                }
            }
            return new DateTime(anno, mese, giorno);
        }

        /// <summary>
        /// True only for the exact string "5"; null or any other value gives false.
        /// </summary>
        public static bool swApprendista(string qualificaassicurativa)
        {
            bool sw = false;

            switch (qualificaassicurativa)
            {
                case "5":
                    sw = true;
                    break;
            }
            return sw;
        }

        /// <summary>
        /// True only for "2", "Y", "Q" or "8", matched case-sensitively; null gives false.
        /// </summary>
        public static bool swCigAggiuntiva(string qualificaassicurativa)
        {
            bool sw = false;
            switch (qualificaassicurativa)
            {
                case "2":
                    sw = true;
                    break;
                case "Y":
                    sw = true;
                    break;
                case "Q":
                    sw = true;
                    break;
                case "8":
                    sw = true;
                    break;
            }
            return sw;
        }


        /// <summary>
        /// rapporto is read through dynamic binding, so each property used must exist at run time
        /// or the call throws. Weekly hours come from the first non-null, non-zero value of
        /// OrePartTime, then OreSettimanali, else OreSettimanaliContratto. With 40 weekly hours,
        /// type "5" gives 8.00 from Monday to Friday and type "6" gives 6.67 on every day except
        /// the rest day. Any other type gives 0.
        /// </summary>
        public static decimal OreGiornaliere(dynamic rapporto, DateTime giorno)
        {
            decimal ore = 0;
            decimal orecontratto = 0;
            int GiornoRiposo = 0;
            // Compared later with the int value of DayOfWeek, where Sunday is 0, so a null rest
            // day counts as Sunday.
            if (rapporto.GiornoRiposo != null) GiornoRiposo = (int)rapporto.GiornoRiposo;

            if (rapporto.OrePartTime != null && rapporto.OrePartTime != 0)
            {
                orecontratto = (decimal)rapporto.OrePartTime;
            }
            else if (rapporto.OreSettimanali != null && rapporto.OreSettimanali != 0)
            {
                orecontratto = (decimal)rapporto.OreSettimanali;
            }
            else
            {
                orecontratto = Libreria.FunzioniNumeriche.ToDecimal(rapporto.OreSettimanaliContratto);
            }
            switch (rapporto.TipoOrarioSettimanale)
            {
                case "5":
                    ore = Math.Round(orecontratto / 5, 2);
                    if (giorno.DayOfWeek == DayOfWeek.Saturday || giorno.DayOfWeek == DayOfWeek.Sunday) ore = 0;
                    break;
                case "6":
                    ore = Math.Round(orecontratto / 6, 2);
                    if ((int)giorno.DayOfWeek == GiornoRiposo) ore = 0;
                    break;
                case "A":
                    string campoGiorno = "Ore" + InfoGlobali.GiornoSettimana(giorno);
                    campoGiorno = campoGiorno.Replace("ì", "i");
                    // The property is found by reflection on the runtime type. If no property has
                    // that name, GetProperty returns null and the GetValue call throws.
                    if (rapporto.GetType().GetProperty(campoGiorno).GetValue(rapporto, null) != null)
                    {
                        ore = (decimal)rapporto.GetType().GetProperty(campoGiorno).GetValue(rapporto, null);
                    }
                    // A stored 99 is read as no hours for that day.
                    if (ore == 99) ore = 0;
                    break;

            }

            return ore;
        }


        /// <summary>
        /// &amp;&amp; binds tighter than ||, so the result is true only when the code exactly
        /// equals one of the 23 listed values. Null, empty or any other code gives false.
        /// </summary>
        public static bool IncentivoCompreso(string IncentivoTipo)
        {
            if (
                IncentivoTipo != "0G50"
                && IncentivoTipo != "0U35"
                && IncentivoTipo != "ACAS"
                && IncentivoTipo != "ASPI"
                && IncentivoTipo != "BASL"
                && IncentivoTipo != "CREM"
                && IncentivoTipo != "DD16"
                && IncentivoTipo != "DDSB"
                && IncentivoTipo != "DESU"
                && IncentivoTipo != "DI45"
                && IncentivoTipo != "DI67"
                && IncentivoTipo != "DI79"
                && IncentivoTipo != "DISO"
                && IncentivoTipo != "DL76"
                && IncentivoTipo != "ELAM"
                && IncentivoTipo != "GAGI"
                && IncentivoTipo != "GIOV"
                && IncentivoTipo != "LASD"
                && IncentivoTipo != "LICE"
                && IncentivoTipo != "MOBI"
                && IncentivoTipo != "RDCD"
                && IncentivoTipo != "RDCP"
                && IncentivoTipo != "WTOW"
                || String.IsNullOrEmpty(IncentivoTipo)
                )
                return false;
            else return true;
        }

        public static bool IncentivoInfoagg(string IncentivoTipo)
        {
            if (listaCodicidm == null || listaCodicidm.Count() == 0) listaCodicidm = GestioneDB.CaricaDatiFiles<Codicidm, Libreria.Model.codicidm>();
            // The first item with a matching Codice wins if codes repeat.
            Codicidm codicidm = listaCodicidm.FirstOrDefault(x => x.Codice == IncentivoTipo);
            // An unknown code, or a flag that is not true, gives false.
            if (codicidm !=null && codicidm.swInfoAgg == true) return true;
            else return false;
        }

        public static bool IncentivoNoSud(string IncentivoTipo)
        {
            if (listaIncentiviinps == null || listaIncentiviinps.Count()==0) listaIncentiviinps = GestioneDB.CaricaDatiFiles<Incentiviinps, Libreria.Model.incentiviinps>();
            Incentiviinps incentivo = listaIncentiviinps.FirstOrDefault(x => x.Codice == IncentivoTipo);
            // Same lookup as IncentivoInfoagg, but on the incentive table and its
            // swAzzeramentoDSUD flag.
            if ( incentivo != null && incentivo.swAzzeramentoDSUD == true) return true;
            else return false;
        }

        /// <summary>
        /// Returns the first cached incentive with a matching Codice, or null when none matches.
        /// </summary>
        public static Incentiviinps GetIncentivo(string IncentivoTipo)
        {
            if (listaIncentiviinps == null || listaIncentiviinps.Count() == 0) listaIncentiviinps = GestioneDB.CaricaDatiFiles<Incentiviinps, Libreria.Model.incentiviinps>();
            Incentiviinps incentivo = listaIncentiviinps.FirstOrDefault(x => x.Codice == IncentivoTipo);
            return incentivo;
            
        }
    }
}
