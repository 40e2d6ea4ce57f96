using System;
using System.Linq;
using Libreria;
using Libreria.Model;
using Libreria.DataContext;

namespace LibreriaPaghe.DataAccess
{
    /// <summary>
    /// Stateless payroll helpers that compute contribution rates for a qualification at a start
    /// date, reading qualification and sector rates from LibreriaDBContext and solidarity-fund
    /// rates from LibreriaFilesContext; a new context is opened and disposed for each lookup.
    /// </summary>
    public static class LibreriaPagheProvider
    {
        #region CONTRIBUTO DIPENDENTE IN MINORE

        /// <summary>
        /// In CIGS, se l'apprendista non è professionalizzante allora si verifica se c'è un contributo al settore
        /// </summary>
        public static decimal ContributoDipendente(int idqualifica, DateTime datainizio, int? forzasemestre, bool professionalizzante, int? idfondosolidarietainps)
        {
            // Stays 0 and is returned as is when the qualification id is not found or its worker
            // rate is null or zero.
            decimal rit = 0;

            // A null forzasemestre becomes 0, so the "> 15" and "> 50" tests fail and the fund
            // block at the end is skipped.
            if (!forzasemestre.HasValue) forzasemestre = 0;

            using (LibreriaDBContext dbContext = new())
            {
                // Loads the qualification with the latest qualification rate row and the latest
                // sector rate row whose Decorrenza is on or before datainizio; either row is null
                // when none qualifies.
                var Tqua = dbContext.qualifiche.Where(Tqua => Tqua.Id == idqualifica).Select(Tqua => new
                {
                    qualifica = Tqua,
                    contributi = Tqua.qualifichecontributi.Where(x => x.Decorrenza <= datainizio).OrderByDescending(o => o.Decorrenza).FirstOrDefault(),
                    settore = Tqua.settori,
                    contributisettore = Tqua.settori.settoricontributi.Where(x => x.Decorrenza <= datainizio).OrderByDescending(o => o.Decorrenza).FirstOrDefault(),
                }).FirstOrDefault();

                if (Tqua is not null)
                {
                    // Every later addition depends on a nonzero worker rate; it is the base that
                    // the CIGS and fund shares are added to.
                    if (!Tqua.contributi.CtrLavoratore.IsNullOrZero())
                    {
                        string staff = Tqua.qualifica.QualificaAssicurativa;
                        string tipoa = Tqua.settore.Tipo;
                        rit = Tqua.contributi.CtrLavoratore.Value;

                        // The extraordinary CIG share is considered only when the sector's rate
                        // row exists and has a nonzero CtrCigStraordinaria.
                        if (Tqua.contributisettore is not null && !Tqua.contributisettore.CtrCigStraordinaria.IsNullOrZero())
                        {
                            // The threshold depends on the sector type: with forzasemestre 20, a
                            // sector of type "AC" fails (needs more than 50) while any other type
                            // passes (needs more than 15).
                            if ((tipoa == "AC" && forzasemestre > 50) || (tipoa != "AC" && forzasemestre > 15))
                            {
                                bool sw = true;
                                // Apprentices and the "R" and "W" codes start excluded and can
                                // only be readmitted by the next test.
                                if ((Varie.swApprendista(staff) || staff == "R") || staff == "W") sw = false;
                                if (((datainizio.Year >= 2016 && (Varie.swApprendista(staff) || staff == "W" || staff == "R")) && professionalizzante && tipoa == "AC" && forzasemestre > 50)
                                    || (tipoa != "AC" && forzasemestre > 15))
                                    sw = true;
                                // Codes "3" and "9" are excluded whatever the earlier steps
                                // decided.
                                if (staff == "3" || staff == "9") sw = false;
                                if (rit == 0) sw = false;

                                if (sw)
                                {
                                    // "R" and "W" get the dependent CIGS share only when
                                    // professionalizzante, when the qualification has a nonzero
                                    // CtrCig and when the sector's dependent rate is nonzero.
                                    if ((staff == "R" || staff == "W"))
                                    {
                                        if (professionalizzante && !Tqua.contributi.CtrCig.IsNullOrZero() && !Tqua.contributisettore.CtrCigStraordinariaDipendente.IsNullOrZero())
                                        {
                                            rit += Tqua.contributisettore.CtrCigStraordinariaDipendente.ToDecimal();
                                        }
                                    }
                                    else if (!Varie.swApprendista(staff) || (Varie.swApprendista(staff) && tipoa == "AC"))
                                    {
                                        // Non-apprentices always get the share here, and
                                        // apprentices only in "AC" sectors.
                                        rit += Tqua.contributisettore.CtrCigStraordinariaDipendente.ToDecimal();
                                    }
                                }
                            }
                        }

                        // The solidarity-fund share applies only when the qualification has no CIG
                        // rate of its own and forzasemestre is nonzero.
                        if (Tqua.contributi.CtrCig.IsNullOrZero() && !forzasemestre.IsNullOrZero())
                        {
                            if (!idfondosolidarietainps.IsNullOrZero() && staff != "3" && staff != "9" && forzasemestre != 0)
                            {
                                var sw = true;
                                if (((datainizio.Year >= 2016 && (Varie.swApprendista(Tqua.qualifica.QualificaAssicurativa) || Tqua.qualifica.QualificaAssicurativa == "W" || Tqua.qualifica.QualificaAssicurativa == "R")) && professionalizzante)) sw = true;
                                if ((datainizio.Year >= 2022 && (Varie.swApprendista(Tqua.qualifica.QualificaAssicurativa) || Tqua.qualifica.QualificaAssicurativa == "W" || Tqua.qualifica.QualificaAssicurativa == "R"))) sw = true;

                                if (sw)
                                {
                                    decimal x = 0;
                                    // May be null when the fund has no rate row on or before
                                    // datainizio, in which case x stays 0 and nothing is added.
                                    var contrifondo = LeggiContributiFondi(idfondosolidarietainps, datainizio);
                                    if (contrifondo is not null)
                                    {
                                        // Picks the first bracket whose limit is nonzero and at
                                        // least forzasemestre; with Scaglione1 15, Scaglione2 50
                                        // and forzasemestre 30, Percentuale2 is used, and above
                                        // every limit x stays 0.
                                        if (!Libreria.FunzioniNumeriche.IsNullOrZero<int>(contrifondo.Scaglione1) && forzasemestre <= contrifondo.Scaglione1) x = contrifondo.Percentuale1;
                                        else if (!Libreria.FunzioniNumeriche.IsNullOrZero(contrifondo.Scaglione2) && forzasemestre <= contrifondo.Scaglione2) x = contrifondo.Percentuale2.Value;
                                        else if (!Libreria.FunzioniNumeriche.IsNullOrZero(contrifondo.Scaglione3) && forzasemestre <= contrifondo.Scaglione3) x = contrifondo.Percentuale3.Value;
                                        else if (!Libreria.FunzioniNumeriche.IsNullOrZero(contrifondo.Scaglione4) && forzasemestre <= contrifondo.Scaglione4) x = contrifondo.Percentuale4.Value;
                                    }

                                    // The employee's part is one third of the fund rate passed
                                    // through Arrotonda with 2 places; a fund rate of 0.45 adds
                                    // 0.15.
                                    if (x != 0) rit += Libreria.FunzioniNumeriche.Arrotonda(x / 3, 2);
                                }
                            }
                        }
                    }
                }
            }

            return rit;
        }

        /// <summary>
        /// Returns the fund's rate row with the latest Decorrenza on or before datainizio, or null
        /// when the fund has none.
        /// </summary>
        static fondisolidarietainpscontributi LeggiContributiFondi(int? idfondosolidarietainps, DateTime datainizio)
        {
            fondisolidarietainpscontributi rit = null;

            using (LibreriaFilesContext dbContext = new LibreriaFilesContext())
            {
                var Tcontrifondo = dbContext.fondisolidarietainpscontributi.Where(Tcontr => Tcontr.IdFondo == idfondosolidarietainps && Tcontr.Decorrenza <= datainizio).OrderByDescending(Tcontr => Tcontr.Decorrenza).FirstOrDefault();
                if (Tcontrifondo is not null) rit = Tcontrifondo;
            }

            return rit;
        }
        #endregion

        #region CONTRIBUTO AL FONDO

        /// <summary>
        /// Computes the solidarity-fund rate for the same qualification lookup and returns it
        /// gross, net of the employee third, or as the employee third alone, as chosen by
        /// tipovalore.
        /// </summary>
        public static decimal ContributoFondo(int idqualifica, DateTime datainizio, int? forzasemestre, bool professionalizzante, int? idfondosolidarietainps, string codiciautorizzazione, int tipovalore)
        {
            decimal rit = 0;

            // A null or zero fund id or forzasemestre returns 0 without opening a context.
            if (!idfondosolidarietainps.IsNullOrZero() && !forzasemestre.IsNullOrZero())
            {
                using (LibreriaDBContext dbContext = new())
                {
                    var Tqua = dbContext.qualifiche.Where(Tqua => Tqua.Id == idqualifica).Select(Tqua => new
                    {
                        qualifica = Tqua,
                        contributi = Tqua.qualifichecontributi.Where(x => x.Decorrenza <= datainizio).OrderByDescending(o => o.Decorrenza).FirstOrDefault(),
                        settore = Tqua.settori,
                        contributisettore = Tqua.settori.settoricontributi.Where(x => x.Decorrenza <= datainizio).OrderByDescending(o => o.Decorrenza).FirstOrDefault(),
                    }).FirstOrDefault();

                    // Here a missing qualification rate row also returns 0.
                    if (Tqua is not null && Tqua.contributi is not null)
                    {
                        // Fund id 4 bypasses the requirement that the qualification has no CIG
                        // rate.
                        if ((Tqua.contributi.CtrCig.IsNullOrZero() && !forzasemestre.IsNullOrZero()) || idfondosolidarietainps == 4)
                        {
                            // Codes "3" and "9" never receive a fund contribution.
                            if (Tqua.qualifica.QualificaAssicurativa != "3" && Tqua.qualifica.QualificaAssicurativa != "9")
                            {
                                var sw = true;
                                if (((datainizio.Year >= 2016 && (Varie.swApprendista(Tqua.qualifica.QualificaAssicurativa) || Tqua.qualifica.QualificaAssicurativa == "W" || Tqua.qualifica.QualificaAssicurativa == "R")) && professionalizzante)) sw = true;
                                if (datainizio.Year >= 2022 && (Varie.swApprendista(Tqua.qualifica.QualificaAssicurativa) || Tqua.qualifica.QualificaAssicurativa == "W" || Tqua.qualifica.QualificaAssicurativa == "R")) sw = true;

                                if (sw)
                                {
                                    decimal x = 0;
                                    // Same bracket lookup as ContributoDipendente, so both methods
                                    // agree on x for the same inputs.
                                    var contrifondo = LeggiContributiFondi(idfondosolidarietainps, datainizio);
                                    if (contrifondo is not null)
                                    {
                                        if (!Libreria.FunzioniNumeriche.IsNullOrZero<int>(contrifondo.Scaglione1) && forzasemestre <= contrifondo.Scaglione1) x = contrifondo.Percentuale1;
                                        else if (!Libreria.FunzioniNumeriche.IsNullOrZero(contrifondo.Scaglione2) && forzasemestre <= contrifondo.Scaglione2) x = contrifondo.Percentuale2.Value;
                                        else if (!Libreria.FunzioniNumeriche.IsNullOrZero(contrifondo.Scaglione3) && forzasemestre <= contrifondo.Scaglione3) x = contrifondo.Percentuale3.Value;
                                        else if (!Libreria.FunzioniNumeriche.IsNullOrZero(contrifondo.Scaglione4) && forzasemestre <= contrifondo.Scaglione4) x = contrifondo.Percentuale4.Value;
                                    }

                                    if (x != 0)
                                    {
                                        // Reaching here means contrifondo was found; for fund ids
                                        // up to 2, start dates from the cutoff in the code,
                                        // forzasemestre within the first bracket and authorization
                                        // codes containing "2Q" in any case, the rate is cut to 60
                                        // percent, so 0.45 becomes 0.27.
                                        if (idfondosolidarietainps <= 2 && datainizio >= new DateTime(2025, 2, 1) && forzasemestre <= contrifondo.Scaglione1 && !string.IsNullOrEmpty(codiciautorizzazione) && codiciautorizzazione.ToUpper().Contains("2Q")) x *= (decimal)0.6;

                                        // Any tipovalore other than 1, 2 or 3 leaves the result at
                                        // 0.
                                        switch (tipovalore)
                                        {
                                            case 1: // LORDO
                                                rit = x;
                                                break;
                                            case 2: // NETTO
                                                // Net is the gross rate minus the rounded employee
                                                // third: 0.45 gives 0.45 - 0.15 = 0.30, so net plus
                                                // employee part always equals gross.
                                                rit = x - Libreria.FunzioniNumeriche.Arrotonda(x / 3, 2);
                                                break;
                                            case 3: // CONTRIBUTO DIPENDENTE
                                                // Matches the amount ContributoDipendente adds for
                                                // the fund share when the 60 percent cut does not
                                                // apply.
                                                rit = Libreria.FunzioniNumeriche.Arrotonda(x / 3, 2);
                                                break;
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }

            return rit;
        }
        #endregion
    }
}
