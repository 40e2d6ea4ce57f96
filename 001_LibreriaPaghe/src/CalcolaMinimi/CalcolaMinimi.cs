/*
 * Computes minimum pay figures for an employment activity, a contract level or a collaborator, and
 * returns them in a Minimi object. Every public Calcola overload first stores year, month and
 * province in static fields, falling back to the global current year and month when none are
 * given, then calls calcolaminimi, which reads those fields. calcolaminimi gets a Variante, either
 * from the provider by activity or by building one from the level's contract. It then sums the
 * elements into monthly, accrual, hourly and daily pay, scales them for part-time, adds them into
 * the Valori slots, converts each element to the requested unit and finally loads the contractual
 * elements.
 */
using LibreriaPaghe.CalcolaMinimi.DataAccess;
using LibreriaPaghe.CalcolaMinimi.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;


namespace LibreriaPaghe.CalcolaMinimi
{
    public static class CalcolaMinimi
    {
        #region Campi
        private static int idlivello;
        private static Libreria.Model.contratti contratto;
        private static Libreria.Model.rapportilavorovarianti attivita;
        private static int annominimi;
        private static int meseminimi;
        /// <summary>
        /// Keeps the tipovalori argument as passed, before calcolaminimi replaces its local copy.
        /// </summary>
        private static TipoValori tipovaloriminimi;
        private static TipoCalcolo tipocalcolominimi;
        private static decimal orecontrattuali;
        private static decimal oresettimanali;
        private static decimal giornicontrattuali;
        private static decimal oreparttimeattivita;
        private static int? provincia;
        /// <summary>
        /// Written through the out parameter of GetVariante in the activity path, and set to null
        /// in the level path.
        /// </summary>
        private static int? idaziendaminimi;
        private static bool swCollaboratore;
        #endregion

        /// <summary>
        /// Uses the given period and no province.
        /// </summary>
        public static Minimi Calcola(int Id, TipoCalcolo tipocalcolo, TipoValori tipovalori, int anno, int mese)
        {
            annominimi = anno;
            meseminimi = mese;
            provincia = null;
            return calcolaminimi(Id, tipocalcolo, tipovalori);
        }

        public static Minimi Calcola(int Id, TipoCalcolo tipocalcolo, TipoValori tipovalori)
        {
            annominimi = Libreria.InfoGlobali.AnnoCorrente;
            meseminimi = Libreria.InfoGlobali.MeseCorrente;
            provincia = null;
            return calcolaminimi(Id, tipocalcolo, tipovalori);
        }

        /// <summary>
        /// With no unit given TipoValori.Nullo is passed on: the level path turns it into Mensile,
        /// and the activity path replaces it with the Variante's own unit.
        /// </summary>
        public static Minimi Calcola(int Id, TipoCalcolo tipocalcolo)
        {
            annominimi = Libreria.InfoGlobali.AnnoCorrente;
            meseminimi = Libreria.InfoGlobali.MeseCorrente;
            provincia = null;
            return calcolaminimi(Id, tipocalcolo, TipoValori.Nullo);
        }

        public static Minimi Calcola(int Id, TipoCalcolo tipocalcolo, TipoValori tipovalori, int anno, int mese, int? idprovincia)
        {
            annominimi = anno;
            meseminimi = mese;
            provincia = idprovincia;
            return calcolaminimi(Id, tipocalcolo, tipovalori);
        }

        public static Minimi Calcola(int Id, TipoCalcolo tipocalcolo, TipoValori tipovalori, int? idprovincia)
        {
            annominimi = Libreria.InfoGlobali.AnnoCorrente;
            meseminimi = Libreria.InfoGlobali.MeseCorrente;
            provincia = idprovincia;
            return calcolaminimi(Id, tipocalcolo, tipovalori);
        }

        public static Minimi Calcola(int Id, TipoCalcolo tipocalcolo, int? idprovincia)
        {
            annominimi = Libreria.InfoGlobali.AnnoCorrente;
            meseminimi = Libreria.InfoGlobali.MeseCorrente;
            provincia = idprovincia;
            return calcolaminimi(Id, tipocalcolo, TipoValori.Nullo);
        }

        public static Minimi Calcola(int Id, TipoCalcolo tipocalcolo, int anno, int mese, int? idprovincia)
        {
            annominimi = anno;
            meseminimi = mese;
            provincia = idprovincia;
            return calcolaminimi(Id, tipocalcolo, TipoValori.Nullo);
        }

        private static Minimi calcolaminimi(int Id, TipoCalcolo tipocalcolo, TipoValori tipovalori)
        {
            CalcolaMinimiProvider dataacces = new CalcolaMinimiProvider();
            tipovaloriminimi = tipovalori;
            tipocalcolominimi = tipocalcolo;
            decimal ParttimePercentuale= 0;
            Variante vrt=null;
            // Activity-based types read the Variante as of the first day of the chosen month, and
            // its TipoValori replaces the argument, so on this path the caller's unit has no
            // effect.
            switch (tipocalcolo)
            {
                case TipoCalcolo.Attivita:
                case TipoCalcolo.PerEdiliziaPagato:
                     vrt = dataacces.GetVariante(Id, new DateTime(annominimi, meseminimi, 1), provincia, out idaziendaminimi);
                    tipovalori = vrt.TipoValori;
                    // The part-time share is OrePartTime over OreSettimanali, rounded to four
                    // decimals, e.g. 20 / 40 = 0.5000. It stays 0 for full time, which skips the
                    // scaling below.
                    if (vrt.OrePartTime > 0)
                        ParttimePercentuale = Math.Round(vrt.OrePartTime / vrt.OreSettimanali,4);

                    break;
                case TipoCalcolo.Livello:
                     vrt = new Variante();
                    // A level carries no unit of its own, so Nullo falls back to Mensile.
                    if (tipovalori == TipoValori.Nullo)
                        tipovalori = TipoValori.Mensile;
                    idlivello = Id;
                    contratto = dataacces.GetContrattoByLivello(Id);
                    vrt.ElementiRetributivi = dataacces.GetElementiContratto(idlivello, contratto, new DateTime(annominimi, meseminimi, 1), provincia, idaziendaminimi);
                    // DivisoreOrario is read with .Value, so the contract must have it. A missing
                    // daily divisor becomes 0, which later makes daily pay 0.
                    vrt.DivisoreOrario = contratto.DivisoreOrario.Value;
                    vrt.DivisoreGiornaliero = contratto.DivisoreGiornaliero.HasValue ? contratto.DivisoreGiornaliero.Value : 0;
                    vrt.OreSettimanali = contratto.OreSettimanali.Value;
                    vrt.IdContratto = contratto.Id;
                    // Set to null after the elements are loaded, so GetElementiContrattuali below
                    // receives null on this path.
                    idaziendaminimi = null;
                    break;
            }
            

            Minimi minimi = new Minimi();

            decimal divisore = 0;
            // Only Orario and Giornaliero set a divisor. For Mensile or any other unit it stays 0,
            // and the elements keep their monthly amounts.
            switch (tipovalori)
            {
                case TipoValori.Orario:
                    divisore = vrt.DivisoreOrario;
                    break;

                case TipoValori.Giornaliero:
                    divisore = vrt.DivisoreGiornaliero;
                    break;
            }
            minimi.ElementiRetributivi = vrt.ElementiRetributivi;
            // Elements flagged swEsclusioneRetribuzione are left out of the totals. For example,
            // 1500 + 300 gives monthly 1800 and accrual 150.00, and with hourly divisor 173 it
            // gives hourly 10.40.
            minimi.RetribuzioneMensile = vrt.ElementiRetributivi.Where(x => x.swEsclusioneRetribuzione == false).Select(x => x.Valore).Sum();
            minimi.RetribuzioneRateo = Math.Round(minimi.RetribuzioneMensile / 12, 2);
            // Hourly pay comes from the full-time monthly total and is not rescaled in the
            // part-time branch below.
            minimi.RetribuzioneOraria = Math.Round(minimi.RetribuzioneMensile / vrt.DivisoreOrario, 2);
            minimi.RetribuzioneGiornaliera = vrt.DivisoreGiornaliero != 0 ? Math.Round(minimi.RetribuzioneMensile / vrt.DivisoreGiornaliero, 2) : 0;
            if (ParttimePercentuale != 0)
            {
                // When any element is exempt from part-time scaling, the totals are rebuilt
                // element by element: exempt ones count in full and the rest are multiplied by the
                // share. For example, 1000 at 0.5 plus an exempt 200 gives 700, with accrual
                // 58.33.
                if (vrt.ElementiRetributivi.Where(z => z.swEsclusioneRiprPT == true).Count() > 0)
                {
                    minimi.RetribuzioneMensile = 0;
                    minimi.RetribuzioneGiornaliera = 0;
                    minimi.RetribuzioneRateo = 0;
                    foreach (ElementiRetributivi item in vrt.ElementiRetributivi.Where(x => x.swEsclusioneRetribuzione == false))
                    {
                        decimal valore = item.Valore;
                        if (item.swEsclusioneRiprPT)
                            minimi.RetribuzioneMensile += Math.Round(valore, 2);
                        else
                            minimi.RetribuzioneMensile += Math.Round(valore * ParttimePercentuale, 2);
                    }


                    minimi.RetribuzioneRateo = Math.Round(minimi.RetribuzioneMensile / 12, 2);
                    minimi.RetribuzioneGiornaliera = vrt.DivisoreGiornaliero != 0 ? Math.Round(minimi.RetribuzioneMensile / vrt.DivisoreGiornaliero, 2) : 0;
                }
                else
                {
                    // Otherwise each total is multiplied by the share, and accrual and daily pay
                    // are scaled from their already rounded full-time values.
                    minimi.RetribuzioneMensile = Math.Round(minimi.RetribuzioneMensile*ParttimePercentuale,2);
                    minimi.RetribuzioneGiornaliera= Math.Round(minimi.RetribuzioneGiornaliera * ParttimePercentuale, 2);
                    minimi.RetribuzioneRateo= Math.Round(minimi.RetribuzioneRateo * ParttimePercentuale, 2);
                }
            }
            // Runs before the unit conversion below, so Valori holds monthly amounts. The slot
            // comes from IndicePerCalcolo, and elements that map outside 0–16 are skipped.
            foreach (ElementiRetributivi item in vrt.ElementiRetributivi.Where(z => z.IndicePerCalcolo >=0 && z.IndicePerCalcolo < 17))
            {
                minimi.Valori[item.IndicePerCalcolo] += item.Valore;
            }
            foreach (ElementiRetributivi item in minimi.ElementiRetributivi)
            {
                // These are the same objects as in vrt and in the returned list, so they change in
                // place: ValoreMensile keeps the monthly amount and Valore becomes the per-unit
                // amount, e.g. 1730 / 173 = 10.00.
                item.ValoreMensile = item.Valore;
                if (divisore != 0)
                    item.Valore = Math.Round(item.Valore / divisore, 2);
            }


            minimi.ElementiContrattuali = dataacces.GetElementiContrattuali(vrt.IdContratto, new DateTime(annominimi, meseminimi, 1), provincia, vrt.IdLivello, idaziendaminimi);
            return minimi;
        }

        /// <summary>
        /// Builds a collaborator's minimums from the provider's elements alone. Elements with
        /// IndiceCalcolo 1–17 are summed into Valori, and both monthly pay and accrual take slot 0,
        /// which is the sum of elements with IndiceCalcolo 1. Daily and hourly pay stay 0 and the
        /// contractual list is empty.
        /// </summary>
        public static Minimi CalcolaMinimiCollaboratori(int Id)
        {
            ObservableCollection <ElementiRetributivi> elementiretributivi = new ObservableCollection<ElementiRetributivi>();
            CalcolaMinimiProvider dataacces = new CalcolaMinimiProvider();
            elementiretributivi = dataacces.GetElementiCollaboratore(Id);
            Minimi minimi = new Minimi();
            minimi.ElementiRetributivi = elementiretributivi;
            foreach (ElementiRetributivi item in elementiretributivi.Where(z=>z.IndiceCalcolo > 0 && z.IndiceCalcolo <= 17))
            {
                minimi.Valori[item.IndicePerCalcolo] += item.Valore;
            }
            minimi.ElementiContrattuali = new ObservableCollection<ElementiRetributivi>();
            minimi.RetribuzioneMensile = minimi.Valori[0];
            minimi.RetribuzioneRateo = minimi.Valori[0];
                
            return minimi;
            
        }

        /// <summary>
        /// Passes straight through to the provider's method of the same name and returns its
        /// result.
        /// </summary>
        public static decimal CalcolaIncrementoLivello(int? idLivello, DateTime datainiziomese, int idelemento,int idrapporto, int? idprovincia)
        {
            CalcolaMinimiProvider dataacces = new CalcolaMinimiProvider();
            return dataacces.CalcolaIncrementoLivello(idLivello, datainiziomese,idelemento,idrapporto,idprovincia);


        }


    }
   }
