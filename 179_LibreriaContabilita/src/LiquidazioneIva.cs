/*
 * Reads and writes the current company's settlement rows (liquidazioneiva), payment-code rows
 * (tributi) and the usages booked on them (tributiutilizzo), with every query filtered by
 * InfoGlobali.IdAziendaCorrente. GetLiquidazioneIva loads one year's rows and fills derived
 * amounts through LeggiTributo, which reads a code row or sums the "LI" usages that have that row
 * as their origin. ScriviTributo and CancellaTributo turn a period into a code, a year and a month
 * in the same way. Both then call cancellatributo to clear an existing row's usages, and a null
 * from it blocks a write. Every method opens its own LibreriaDBContext, so an entity passed from
 * one method to another belongs to a different context from the one that saves it.
 */
using System;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Windows;
using LibreriaContabilita.Model;
using Microsoft.EntityFrameworkCore;

namespace LibreriaContabilita
{
    public static class LiquidazioneIva
    {
        #region LEGGI

        /// <summary>
        /// Returns the year's settlement rows, ordered by Mese, with signed amounts split into
        /// credit and debit fields and with amounts read back from the code tables. periodicita "T"
        /// switches to the quarterly code numbers, and versamentoivtrimestre only matters for Mese
        /// 12 under "T".
        /// </summary>
        public static ObservableCollection<Liquidazioneiva> GetLiquidazioneIva(int esercizio, string periodicita, bool? versamentoivtrimestre)
        {
            ObservableCollection<Liquidazioneiva> liquidazioneivalettura = new ObservableCollection<Liquidazioneiva>();

            int tributo = 0;
            int mesetributo = 0;
            int annotributo = 0;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // ToList runs the query once. Each entity is then copied into a new
                // Liquidazioneiva, so the objects returned to callers are model objects, not rows
                // tracked by this context.
                var rrr = db.liquidazioneiva
                    .Where(Tli => Tli.IdAzienda == InfoGlobali.IdAziendaCorrente && Tli.Esercizio == esercizio)
                    .Select(li => new { li })
                    .ToList();


                foreach (var item in rrr)
                {
                    Liquidazioneiva l = new Liquidazioneiva();
                    GestioneDB.CopiaProprieta(item.li, l);
                    // A null or zero IdStudio is not assigned here, and a value such as 7 is
                    // unwrapped into the model's field.
                    if (!FunzioniNumeriche.IsNullOrZero(item.li.IdStudio))
                        l.IdStudio = item.li.IdStudio.Value;

                    // Sign split: -150 gives VariazioneImpostaCredito 150 and +150 gives
                    // VariazioneImpostaDebito 150. Zero or null sets neither, because a lifted
                    // comparison with null is false.
                    if (l.VariazioneImposta < 0)
                        l.VariazioneImpostaCredito = Math.Abs(l.VariazioneImposta.Value);

                    if (l.VariazioneImposta > 0)
                        l.VariazioneImpostaDebito = Math.Abs(l.VariazioneImposta.Value);

                    // Same split for IvaNonVersata: -80 fills IvaNonVersataCredito with 80, and
                    // +80 fills IvaNonVersataDebito with 80.
                    if (l.IvaNonVersata < 0)
                        l.IvaNonVersataCredito = Math.Abs(l.IvaNonVersata.Value);

                    if (l.IvaNonVersata > 0)
                        l.IvaNonVersataDebito = Math.Abs(l.IvaNonVersata.Value);

                    // Periodic rows (Mese 0 to 12) look up their periodic code, and the annual row
                    // 13 skips this block. Monthly example: Mese 5 reads code 6005 at year
                    // Esercizio, month 5.
                    if (l.Mese <= 12)
                    {
                        // Acconti da DMA
                        tributo = 6000 + l.Mese;
                        mesetributo = l.Mese;
                        annotributo = l.Esercizio;
                        if (periodicita == "T")
                        {
                            // Under "T", integer division turns Mese into a quarter number, and
                            // the code is read one month after the period ends. Mese 3 gives 6031
                            // at month 4, and Mese 9 gives 6033 at month 10.
                            tributo = 6030 + (int)mesetributo / 3;
                            mesetributo += 1;
                            // Mese 12 rolls over to month 1 of Esercizio + 1 under code 6034. It
                            // is then dropped (mesetributo 0) unless versamentoivtrimestre is
                            // exactly true.
                            if (l.Mese == 12)
                            {
                                mesetributo = 1;
                                annotributo++;
                            }
                            if ((l.Mese == 12) && (versamentoivtrimestre != true))
                                mesetributo = 0;
                        }

                        // mesetributo 0 means there is no periodic code to read. A monthly Mese 0
                        // also lands here, because its month stays 0.
                        if (mesetributo != 0)
                        {
                            // Section "E" sends LeggiTributo to its usage-sum branch. "CI" sums
                            // the 6099 usages that have this code as origin, and the two "IM"
                            // calls add the usages booked on 66 and 67 credit codes.
                            l.CreditoIvaIniziale = LeggiTributo(annotributo, mesetributo, "E", tributo, "CI");
                            l.CreditiImposta = LeggiTributo(annotributo, mesetributo, "E", 66, "IM") + LeggiTributo(annotributo, mesetributo, "E", 67, "IM");
                            // An amount already stored on the row is kept. Only a null or zero
                            // ImportoVersato is filled, and it comes from the periodic code row's
                            // own amount through section "T".
                            if (FunzioniNumeriche.IsNullOrZero(l.ImportoVersato))
                                l.ImportoVersato = LeggiTributo(annotributo, mesetributo, "T", tributo, "VE");
                        }
                    }

                    // The advance paid is read for the December row, the annual row 13 and the
                    // quarterly Mese 4 row. It is looked up at month 12 of the requested year,
                    // under 6035 for "T" and 6013 for any other periodicita.
                    if ((l.Mese == 12) || (l.Mese == 13) || ((l.Mese == 4) && (periodicita == "T")))
                    {
                        if (periodicita == "T")
                            l.AccontoVersato = LeggiTributo(esercizio, 12, "T", 6035, "AC");
                        else
                            l.AccontoVersato = LeggiTributo(esercizio, 12, "T", 6013, "AC");
                    }


                    liquidazioneivalettura.Add(l);
                }

            }

            // riordina roba
            ObservableCollection<Liquidazioneiva> liquidazioneivalettura2 = new ObservableCollection<Liquidazioneiva>(liquidazioneivalettura.OrderBy(o => o.Mese));
            return liquidazioneivalettura2;
        }


        /// <summary>
        /// Finds the first company code row at that year and month whose Codice starts with the
        /// given number, and returns 0 if there is none. Section "T" reads that row's own amount.
        /// Any other section adds or subtracts the "LI" usages whose origin is that row, filtered
        /// by the code they were booked on. An unknown tipotributo returns 0.
        /// </summary>
        public static decimal LeggiTributo(int anno, int mese, string sezione, int tributo, string tipotributo)
        {
            decimal valore = 0;

            // The number is matched as a text prefix, so 66 finds any code that begins with "66".
            // In "IM" and "RR" the same prefix also filters the codes the usages were booked on.
            var tributodatrovare = tributo.ToString();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var tr = db.tributi.Where(tributi => tributi.IdAzienda == InfoGlobali.IdAziendaCorrente && tributi.Anno == anno && tributi.Mese == mese && tributi.Codice.StartsWith(tributodatrovare)).Select(tributi => new { tributo = tributi }).FirstOrDefault();

                if (tr != null)
                {
                    // Pairs each usage (tu) with the code row it was booked on (tru), keeping only
                    // "LI" usages whose origin is the row found above. ScriviTributo and
                    // AggiornaCrediti write usages of this kind.
                    var tribLiq = db.tributiutilizzo.Join(
                   db.tributi,
                   tu => tu.IdTributi,
                   tru => tru.Id,
                                (tu, tru) => new { tu, tru }).Where(h => h.tu.IdTributoProvenienza == tr.tributo.Id && h.tu.Provenienza == "LI").Select(utilizzo => new { utilizzo.tu, utilizzo.tru }).ToList();
                    if (sezione == "T")
                    {
                        switch (tipotributo)
                        {
                            // Under section "T", "CI" returns the amount whatever bridator type. "VE"
                            // and "AC" return it only when the type is debit "D", so credits give
                            // 0.
                            case "CI":
                                valore = tr.tributo.Importo;
                                break;
                            case "VE":
                                if (tr.tributo.TipoImporto == "D")
                                    valore = tr.tributo.Importo;
                                break;
                            case "AC":
                                if (tr.tributo.TipoImporto == "D")
                                    valore = tr.tributo.Importo;
                                break;
                        }
                    }
                    else
                    {
                        // "IM" example with prefix 66: usages of 40 on 6601 and 60 on 6602 give
                        // 100, and a usage on 6099 is skipped. For "CI", only usages on code 6099
                        // itself count.
                        foreach (var item in tribLiq)
                        {

                            switch (tipotributo)
                            {
                                case "CI":
                                    if (item.tru.Codice == "6099")
                                        valore += item.tu.Importo;
                                    break;
                                case "IM":
                                    if (item.tru.Codice.StartsWith(tributodatrovare))
                                        valore += item.tu.Importo;
                                    break;
                                // "RR" subtracts, so any matching usages make the result negative:
                                // usages of 30 and 20 give -50.
                                case "RR":
                                    if (item.tru.Codice.StartsWith(tributodatrovare))
                                        valore -= item.tu.Importo;
                                    break;
                            }
                        }
                    }

                }
            }

            return valore;

        }


        /// <summary>
        /// Returns the amount still open on the code: bridator amount minus every usage linked to it,
        /// whatever their origin. For example, 1000 with usages of 300 and 200 gives 500. Without a
        /// match it returns 0.
        /// </summary>
        public static decimal SaldoTributo(int anno, int mese, int tributo)
        {
            decimal valore = 0;

            var tributodatrovare = tributo.ToString();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The prefix match with FirstOrDefault picks a single row even when several codes
                // share the prefix, so the balance covers that row only.
                var tr = db.tributi.FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == anno && x.Mese == mese && x.Codice.StartsWith(tributodatrovare));
                if (tr != null)
                {
                    valore = tr.Importo;
                    // The usages are loaded into a collection before the loop. An empty set leaves
                    // the row's amount unchanged.
                    var tribLiq = new ObservableCollection<tributiutilizzo>(db.tributiutilizzo.Where(x => x.IdTributi == tr.Id));
                    foreach (var item in tribLiq)
                    {
                        valore = valore - item.Importo;
                    }

                }
            }

            return valore;
        }

        /// <summary>
        /// Adds up the "RR" usages across the year. Period 0 reads 6099 at month 0, and periods 1
        /// to 12 read periodic codes mapped as in GetLiquidazioneIva. Codes that are not found add
        /// nothing, so with no matches the result is 0.
        /// </summary>
        public static decimal LeggiTributoRimborso(int anno, string periodicita, bool? versamentoivtrimestre)
        {
            decimal valore = 0;

            var tributo = 0;
            int periodo = 0;

            for (; periodo <= 12; periodo++)
            {
                int mese = periodo;
                if (mese != 0)
                {
                    // Acconti da DMA
                    tributo = 6000 + mese;
                    // Quarterly trace: periodo 3 gives 6031 at month 4, and periodo 6 gives 6032
                    // at month 7.
                    if (periodicita == "T")
                    {
                        tributo = 6030 + (int)mese / 3;
                        mese += 1;
                        if (mese == 12)
                        {
                            mese = 1;
                            anno++;
                        }
                        if ((mese == 12) && (versamentoivtrimestre != true))
                            mese = 0;
                    }
                }
                else
                    tributo = 6099;

                var tributodatrovare = tributo.ToString();
                // A separate context is opened and disposed for each of the 13 periods.
                using (LibreriaDBContext db = new LibreriaDBContext())
                {
                    var tr = db.tributi.FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == anno && x.Mese == mese && x.Codice.StartsWith(tributodatrovare));
                    if (tr != null)
                    {
                        var tribLiq = new ObservableCollection<tributiutilizzo>(db.tributiutilizzo.Where(x => x.IdTributi == tr.Id && x.Provenienza == "RR"));
                        foreach (var item in tribLiq)
                        {
                            valore = valore + item.Importo;
                        }
                    }
                }
            }

            return valore;
        }

        /// <summary>
        /// Returns the remaining balance of the year's month-0 6099 row, matched exactly rather
        /// than by prefix. An amount of 800 with usages of 100 and 250 gives 450, and a missing row
        /// gives 0.
        /// </summary>
        public static decimal LeggiTributo6099(int anno)
        {
            decimal valore = 0;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var tr6099 = db.tributi.FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == anno && x.Mese == 0 && x.Codice == "6099");
                if (tr6099 != null)
                {
                    valore = tr6099.Importo;
                    var tribLiq = new ObservableCollection<tributiutilizzo>(db.tributiutilizzo.Where(x => x.IdTributi == tr6099.Id));
                    // An empty usage set sums to 0, so the row's full amount is returned.
                    if (tribLiq != null)
                        valore = valore - tribLiq.Sum(x => x.Importo);
                }
            }

            return valore;
        }

        /// <summary>
        /// Sums only the usages of the year's month-0 6099 row whose Provenienza is neither "LI"
        /// nor "RR". The row's own amount is not part of the result, and a missing row gives 0.
        /// </summary>
        public static decimal LeggiTributo6099F24(int anno)
        {
            decimal valore = 0;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var tr6099 = db.tributi.FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == anno && x.Mese == 0 && x.Codice == "6099");
                if (tr6099 != null)
                {
                    var tribLiq = new ObservableCollection<tributiutilizzo>(db.tributiutilizzo.Where(x => x.IdTributi == tr6099.Id && x.Provenienza != "LI" && x.Provenienza != "RR"));
                    foreach (var item in tribLiq)
                    {
                        valore = valore + item.Importo;
                    }

                }
            }

            return valore;
        }

        /// <summary>
        /// Builds one entry per 66 or 67 credit code at month 0 of the year. ImportoUtilizzato
        /// totals all of the code's usages. ImportoUsato totals only the usages whose origin is
        /// idtributo, or all of them when idtributo is 0. Example: usages of 100 from code 5 and 50
        /// from code 9, with idtributo 5, give ImportoUtilizzato 150 and ImportoUsato 100.
        /// </summary>
        public static ObservableCollection<CreditiImposta> LeggiCreditiImposta(int anno, int idtributo)
        {
            ObservableCollection<CreditiImposta> creditiimposta = new ObservableCollection<CreditiImposta>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Include loads each code's usages together with it, so the sums below run in
                // memory on the loaded lists.
                var Credimposta = db.tributi.Include("tributiutilizzo").Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == anno && x.Mese == 0 && (x.Codice.StartsWith("66") || x.Codice.StartsWith("67")));

                foreach (tributi item in Credimposta)
                {
                    CreditiImposta credimposta = new CreditiImposta();
                    // Id is the credit code row's own Id, and AggiornaCrediti books new usages on
                    // that Id.
                    credimposta.Id = item.Id;
                    credimposta.CodiceTributo = item.Codice;
                    credimposta.Periodo = item.PeriodoDa;
                    credimposta.Importo = item.Importo;
                    // When the usage list is null, both totals keep the model's default values.
                    if (item.tributiutilizzo != null)
                    {
                        credimposta.ImportoUtilizzato = item.tributiutilizzo.Sum(x => x.Importo);
                        if (idtributo == 0)
                            credimposta.ImportoUsato = item.tributiutilizzo.Sum(i => i.Importo);
                        else
                            credimposta.ImportoUsato = item.tributiutilizzo.Where(x => x.IdTributoProvenienza == idtributo).Sum(i => i.Importo);
                    }

                    creditiimposta.Add(credimposta);
                }

            }
            return creditiimposta;
        }


        /// <summary>
        /// Builds one entry per usage, not per credit. Id is the usage's Id, and Importo and
        /// ImportoUtilizzato both hold that single usage's amount. ImportoUsato is set only when
        /// idtributo is 0 or equals the usage's origin, and otherwise keeps its default.
        /// </summary>
        public static ObservableCollection<CreditiImposta> LeggiCreditiImpostaStampa(int anno, int idtributo)
        {
            ObservableCollection<CreditiImposta> creditiimposta = new ObservableCollection<CreditiImposta>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The filter runs on the navigation to the credit code the usage was booked on
                // (x.tributi). Both that code and the origin code are loaded with each usage.
                var Credimposta = db.tributiutilizzo.Where(x => (int)x.tributi.IdAzienda == InfoGlobali.IdAziendaCorrente && x.tributi.Anno == anno && x.tributi.Mese == 0 && (x.tributi.Codice.StartsWith("66") == true || x.tributi.Codice.StartsWith("67") == true)).Include(a => a.tributi).Include(b => b.tributi_IdTributoProvenienza);
                foreach (var item in Credimposta)
                {
                    CreditiImposta credimposta = new CreditiImposta();
                    credimposta.Id = item.Id;
                    credimposta.CodiceTributo = item.tributi.Codice;
                    credimposta.Mese = item.tributi.Mese;
                    credimposta.Periodo = item.tributi.PeriodoDa;
                    credimposta.Importo = item.Importo;
                    credimposta.ImportoUtilizzato = item.Importo;
                    if (idtributo == 0)
                        credimposta.ImportoUsato = item.Importo;
                    else
                    {
                        if (item.IdTributoProvenienza == idtributo)
                            credimposta.ImportoUsato = item.Importo;
                    }

                    creditiimposta.Add(credimposta);
                }

            }
            return creditiimposta;
        }



        /// <summary>
        /// Matches Codice exactly, not by prefix. When no row exists it returns a new, empty
        /// Tributi, so the result is never null.
        /// </summary>
        public static Tributi LeggiTributo(int anno, int mese, int codicetributo)
        {
            Tributi tr = new Tributi();
            var tributodatrovare = codicetributo.ToString();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var tribut = db.tributi.FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == anno && x.Mese == mese && x.Codice == tributodatrovare);
                if (tribut != null)
                    GestioneDB.CopiaProprieta(tribut, tr);
            }
            return tr;
        }

        #endregion



        #region AZIONI
        /// <summary>
        /// Inserts when Id is 0 and otherwise updates the row with that Id. After a successful save
        /// the generated Id is written back into the model, so a second call with the same object
        /// updates instead of inserting. The return value is Salvadati's result.
        /// </summary>
        public static bool AggiornaLiquidazioneIva(Liquidazioneiva liquidazioneiva)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.liquidazioneiva tinfo = null;
                if (liquidazioneiva.Id == 0)
                    tinfo = new Libreria.Model.liquidazioneiva();
                else
                    tinfo = db.liquidazioneiva.FirstOrDefault(z => z.Id == liquidazioneiva.Id);
                GestioneDB.CopiaProprieta(liquidazioneiva, tinfo);
                // IdStudio 0 is stored as null. GetLiquidazioneIva in turn leaves a null IdStudio
                // unassigned in the model.
                if (liquidazioneiva.IdStudio != 0)
                    tinfo.IdStudio = liquidazioneiva.IdStudio;
                else
                    tinfo.IdStudio = null;
                // Only a new entity needs Add. A loaded one is already tracked by this context, so
                // copying values into it is enough for the save to update it.
                if (liquidazioneiva.Id == 0)
                    db.liquidazioneiva.Add(tinfo);
                bool salvato = GestioneDB.Salvadati(db);
                if (salvato)
                    liquidazioneiva.Id = tinfo.Id;

                return salvato;
            }

        }

        /// <summary>
        /// Deletes the settlement row with the model's Id if it exists. The result is whatever
        /// Salvadati returns, including when no row matched.
        /// </summary>
        public static bool Cancella(Liquidazioneiva liquidazioneiva)
        {

            bool salvato = true;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                Libreria.Model.liquidazioneiva tinfo = null;
                tinfo = db.liquidazioneiva.FirstOrDefault(z => z.Id == liquidazioneiva.Id);
                if (tinfo != null)
                    db.liquidazioneiva.Remove(tinfo);

                salvato = GestioneDB.Salvadati(db);

            }

            return salvato;

        }


        /// <summary>
        /// Writes the payment code that matches the settlement result for the period. Period 13 is
        /// the annual balance under 6099, 99 is the December advance, and any other value is a
        /// month or a quarter. It returns false when an existing code could not be replaced, either
        /// because it is in a payment form or because bridator amount differs.
        /// </summary>
        public static bool ScriviTributo(int esercizio, int periodo, string periodicita, bool? versamentoivtrimestre, decimal? saldotributo, decimal? creditoiniziale)
        {
            var tributo = 0;
            int anno = esercizio;
            int mese = periodo;
            string codicetributo = string.Empty;
            var trovato = false;
            switch (periodo)
            {
                // The annual balance for esercizio N is written as 6099 in year N + 1: at month 0
                // for a negative result (a credit) and at month 3 otherwise.
                case 13:
                    anno++;
                    tributo = 6099;
                    if (FunzioniNumeriche.Confronta(saldotributo, 0m) == -1)
                        mese = 0;
                    else
                        mese = 3;
                    using (var db = new LibreriaDBContext())
                    {

                        // Both possible next-year 6099 rows, at month 0 and at month 3, are
                        // checked, since the sign of the result decides which month the balance
                        // belongs in.
                        bool? cancellato = false;
                        int annosucc = esercizio + 1;
                        var tributi = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == annosucc && x.Mese == 0 && x.Codice == "6099");
                        if (tributi != null)
                            cancellato = cancellatributo(tributi, saldotributo);
                        // A null from cancellatributo means the row is in a payment form or holds
                        // a different amount. The method then returns false and writes nothing.
                        if (cancellato == null)
                        {
                            trovato = false;
                            return trovato;
                        }

                        cancellato = false;
                        tributi = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == annosucc && x.Mese == 3 && x.Codice == "6099");
                        if (tributi != null)
                            cancellato = cancellatributo(tributi, saldotributo);
                        if (cancellato == true)
                        {
                            trovato = true;
                            return trovato;
                        }
                        if (cancellato == null)
                        {
                            trovato = false;
                            return trovato;
                        }

                        tributi = new tributi();
                        tributi.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
                        tributi.Anno = anno;
                        tributi.Mese = mese;
                        tributi.Tipo = "E";
                        tributi.Codice = "6099";
                        tributi.PeriodoDa = esercizio.ToString("####");
                        tributi.Provenienza = "C";
                        // saldotributo must have a value here, because .Value on a null nullable
                        // throws InvalidOperationException.
                        tributi.Importo = Math.Abs(saldotributo.Value);
                        // A credit is stored as "CI", with the amount passed through Arrotonda(…,
                        // 0). That is the same value cancellatributo compares against when the
                        // balance is written again.
                        if (FunzioniNumeriche.Confronta(saldotributo, 0m) == -1)
                        {
                            tributi.TipoImporto = "CI";
                            tributi.Importo = FunzioniNumeriche.Arrotonda(tributi.Importo, 0);
                        }
                        else
                            tributi.TipoImporto = "D";
                        tributi.NumeroDelega = 1;
                        if (tributi.Id == 0)
                            db.tributi.Add(tributi);
                        GestioneDB.Salvadati(db);

                    }
                    break;
                // December advance: 6013 for monthly ("M"), 6035 for any other periodicita, at
                // month 12 of esercizio itself rather than the following year.
                case 99: //100%
                    mese = 12;
                    if (periodicita == "M")
                        tributo = 6013;
                    else
                        tributo = 6035;
                    codicetributo = tributo.ToString("####");

                    using (var db = new LibreriaDBContext())
                    {

                        var tributi = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == anno && x.Mese == mese && x.Codice == codicetributo);
                        // The cancellatributo result is not checked here. An existing row is
                        // reused and updated in place, and a missing one is prepared as a new row.
                        if (tributi != null)
                            cancellatributo(tributi, saldotributo);
                        else
                        {
                            tributi = new tributi();
                            tributi.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
                            tributi.Anno = anno;
                            tributi.Mese = mese;
                            tributi.Tipo = "E";
                            tributi.Codice = codicetributo;
                            tributi.PeriodoDa = esercizio.ToString("####");
                            tributi.Provenienza = "C";
                        }

                        // A negative result writes nothing and returns true. The usages of an
                        // existing row have already been cleared by cancellatributo in its own
                        // context.
                        if (FunzioniNumeriche.Confronta(saldotributo, 0m) == -1)
                        {
                            trovato = true;
                            return trovato;
                        }

                        tributi.Importo = Math.Abs(saldotributo.Value);
                        tributi.TipoImporto = "D";
                        tributi.NumeroDelega = 1;
                        if (tributi.Id == 0)
                            db.tributi.Add(tributi);

                        // This save must come before the usage below, because the usage needs the
                        // code's generated Id as its IdTributoProvenienza.
                        GestioneDB.Salvadati(db);

                        // A non-zero creditoiniziale books an "LI" usage on the year's month-0
                        // 6099 row, with this code as origin. LeggiTributo reads it back as "CI",
                        // and cancellatributo removes it before the code is rewritten.
                        if (!FunzioniNumeriche.IsNullOrZero(creditoiniziale))
                        {
                            var tributoiniziale = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == esercizio && x.Mese == 0 && x.Codice == "6099");
                            tributiutilizzo tributiutilizzo = new tributiutilizzo();
                            tributiutilizzo.IdTributi = tributoiniziale.Id;
                            tributiutilizzo.Provenienza = "LI"; // liquidazione iva
                            tributiutilizzo.Importo = creditoiniziale.Value;
                            tributiutilizzo.IdTributoProvenienza = tributi.Id;
                            db.tributiutilizzo.Add(tributiutilizzo);
                            GestioneDB.Salvadati(db);

                        }
                    }
                    break;
                // Monthly example: periodo 5 writes 6005 at month 5 of esercizio. Quarterly treats
                // periodo as the quarter: periodo 2 writes 6032 at month 7, and periodo 4 writes
                // 6034 at month 1 of the next year.
                default:  // mensile o trimestrale
                    tributo = 6000 + mese;
                    if (periodicita == "T")
                    {
                        tributo = 6030 + mese;
                        switch (mese)
                        {
                            case 1:
                                mese = 4;
                                break;
                            case 2:
                                mese = 7;
                                break;
                            case 3:
                                mese = 10;
                                break;
                            case 4:
                                mese = 1;
                                anno++;
                                break;
                        }

                        if (mese == 12)
                        {
                            mese = 1;
                            anno++;
                        }
                        // The fourth quarter has no periodic code unless bridator payment option is
                        // exactly true.
                        if ((periodo == 4) && (versamentoivtrimestre == false || versamentoivtrimestre == null))
                            mese = 0;
                    }


                    if (mese != 0)
                    {
                        codicetributo = tributo.ToString("####");

                        using (var db = new LibreriaDBContext())
                        {
                            // cancellato starts as true, so a code with no existing row passes the
                            // check below. cancellatributo returns false only for 6099, so for
                            // other codes it is a null that stops the write here.
                            bool? cancellato = true;
                            var tributi = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == anno && x.Mese == mese && x.Codice == codicetributo);
                            if (tributi != null)
                                cancellato = cancellatributo(tributi, saldotributo);
                            else
                            {
                                tributi = new tributi();
                                tributi.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
                                tributi.Anno = anno;
                                tributi.Mese = mese;
                                tributi.Tipo = "E";
                                tributi.Codice = codicetributo;
                                tributi.PeriodoDa = esercizio.ToString("####");
                                tributi.Provenienza = "C";
                            }
                            if (cancellato != true)
                            {
                                trovato = false;
                                return trovato;
                            }

                            tributi.Importo = Math.Abs(saldotributo.Value);
                            // A negative periodic result is stored as credit "C", as bridator absolute
                            // value.
                            if (FunzioniNumeriche.Confronta(saldotributo, 0m) == -1)
                                tributi.TipoImporto = "C";
                            else
                                tributi.TipoImporto = "D";
                            tributi.NumeroDelega = 1;
                            if (tributi.Id == 0)
                                db.tributi.Add(tributi);

                            GestioneDB.Salvadati(db);

                            // Same "LI" link to the year's month-0 6099 row as in the December
                            // branch. It is booked only after the save above has given the code
                            // its Id.
                            if (!FunzioniNumeriche.IsNullOrZero(creditoiniziale))
                            {
                                var tributoiniziale = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == esercizio && x.Mese == 0 && x.Codice == "6099");
                                tributiutilizzo tributiutilizzo = new tributiutilizzo();
                                tributiutilizzo.IdTributi = tributoiniziale.Id;
                                tributiutilizzo.Provenienza = "LI"; // liquidazione iva
                                tributiutilizzo.Importo = creditoiniziale.Value;
                                tributiutilizzo.IdTributoProvenienza = tributi.Id;
                                db.tributiutilizzo.Add(tributiutilizzo);
                                GestioneDB.Salvadati(db);

                            }
                        }

                    }
                    break;


            }

            // Reaching this point means the write finished or there was nothing to write, such as
            // a fourth quarter skipped because of versamentoivtrimestre.
            trovato = true;
            return trovato;
        }

        /// <summary>
        /// Takes off the usages and links tied to an existing code before it is rewritten or
        /// deleted. Null means stop: the code is in a payment form, or a 6099 that is already used
        /// holds a different amount. For a used 6099 with a matching amount it returns false. It
        /// works in bridator own context, and the entity passed in is not tracked by it.
        /// </summary>
        private static bool? cancellatributo(Libreria.Model.tributi tributi, decimal? saldotributo)
        {
            bool? trovato = true;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // verificare se è legato a delega
                foreach (var util in tributi.tributiutilizzo)
                {
                    // A "UD" usage without a payment form (IdDelega null or 0) is deleted. A usage
                    // linked to a form stops the method with null, whether the form is blocked or
                    // not; only the message differs.
                    if (util.Provenienza == "UD")
                    {
                        var provT = db.tributiutilizzo.First(x => x.Id == util.Id);
                        if (FunzioniNumeriche.IsNullOrZero(util.IdDelega))
                            db.tributiutilizzo.Remove(provT);
                        else
                        {
                            // Returning here skips Salvadati, so any removals already made in this
                            // loop are dropped with the context and the database stays unchanged.
                            var delega = db.deleghe.First(x => x.Id == util.IdDelega);
                            if (delega.swBlocco == true)
                            {
                                MessageBox.Show("Delega bloccata, controllare tributo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                                trovato = null;
                                return trovato;
                            }

                            MessageBox.Show("Tributo presente in delega", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                            trovato = null;
                            return trovato;
                        }

                    }

                }

                // Removes the "LI" usage that ScriviTributo booked on the year's 6099 row with
                // this code as origin. Only the first match is removed.
                var tag = db.tributiutilizzo.FirstOrDefault(x => x.Provenienza == "LI" && x.IdTributoProvenienza == tributi.Id);
                if (tag != null)
                    db.tributiutilizzo.Remove(tag);

                // An unused 6099 is deleted here. A used one is kept only when bridator amount and type
                // match the new result, so credits already spent elsewhere stay consistent.
                if (tributi.Codice == "6099")
                {
                    // The row is reloaded with its usages in this context so that it can be
                    // removed here. The entity that was passed in belongs to the caller's context.
                    var tribut = db.tributi.Include("tributiutilizzo").First(x => x.Id == tributi.Id);
                    if (tribut.tributiutilizzo != null && tribut.tributiutilizzo.Count() != 0)
                    {
                        // Example: a result of -1234.4 passes only if the stored row is "CI" and
                        // its amount equals Arrotonda(1234.4, 0). A positive result must match the
                        // stored amount exactly, with type "D".
                        if (FunzioniNumeriche.Confronta(saldotributo, 0m) == -1)
                        {
                            decimal importostampa = FunzioniNumeriche.Arrotonda(Math.Abs(saldotributo.Value), 0);
                            if (tribut.Importo == importostampa && tribut.TipoImporto == "CI")
                                trovato = false;
                            else
                            {
                                MessageBox.Show("Risultato liquidazione finale diverso, tributo non aggiornato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                                // The mismatch sets null but does not return, so the removals
                                // above and in the loop below are still saved.
                                trovato = null;
                            }
                        }
                        else
                        {
                            if (tribut.Importo == saldotributo.Value && tribut.TipoImporto == "D")
                                trovato = false;
                            else
                            {
                                MessageBox.Show("Risultato liquidazione finale diverso, tributo non aggiornato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                                trovato = null;
                            }
                        }
                    }
                    else
                        db.tributi.Remove(tribut);
                }

                // cancellazione di eventuali crediti tributi
                foreach (var util in tributi.tributiutilizzo)
                {
                    // The third pass removes the usages in the passed list whose linked code
                    // (util.tributi) starts with 66 or 67. It relies on that navigation being
                    // loaded together with the list.
                    if (util.tributi.Codice.StartsWith("66") || util.tributi.Codice.StartsWith("67"))
                    {
                        var tut = db.tributiutilizzo.FirstOrDefault(x => x.Id == util.Id);
                        db.tributiutilizzo.Remove(tut);
                    }
                }

                // One save commits every removal made in this context.
                GestioneDB.Salvadati(db);
            }

            return trovato;
        }

        /// <summary>
        /// Clears the rows and usages that ScriviTributo writes for the same period, using the same
        /// period-to-code mapping. It returns nothing, and the results of cancellatributo are not
        /// inspected.
        /// </summary>
        public static void CancellaTributo(int esercizio, int periodo, string periodicita, bool? versamentoivtrimestre, decimal? saldotributo)
        {
            var tributo = 0;
            int anno = esercizio;
            int mese = periodo;
            string codicetributo = string.Empty;
            switch (periodo)
            {
                // Both next-year 6099 rows are passed. cancellatributo deletes either one only
                // when it has no usages.
                case 13:
                    anno++;
                    tributo = 6099;
                    using (var db = new LibreriaDBContext())
                    {
                        // integrazione del 3 mese
                        int annosucc = esercizio + 1;
                        var tributi = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == annosucc && x.Mese == 0 && x.Codice == "6099");
                        if (tributi != null)
                            cancellatributo(tributi, saldotributo);
                        tributi = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == annosucc && x.Mese == 3 && x.Codice == "6099");
                        if (tributi != null)
                            cancellatributo(tributi, saldotributo);
                    }
                    break;
                // For the December advance, only usages are cleared. The 6013 or 6035 row itself
                // stays, because cancellatributo deletes rows only for 6099.
                case 99: //100%
                    mese = 12;
                    if (periodicita == "M")
                        tributo = 6013;
                    else
                        tributo = 6035;
                    codicetributo = tributo.ToString("####");

                    using (var db = new LibreriaDBContext())
                    {
                        var tributi = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == anno && x.Mese == mese && x.Codice == codicetributo);
                        if (tributi != null)
                            cancellatributo(tributi, saldotributo);
                    }
                    break;
                // The code and month are mapped exactly as in ScriviTributo: quarter 4 goes to
                // month 1 of the next year, or is skipped unless versamentoivtrimestre is true.
                default:  // mensile o trimestrale
                    tributo = 6000 + mese;
                    if (periodicita == "T")
                    {
                        tributo = 6030 + mese;
                        switch (mese)
                        {
                            case 1:
                                mese = 4;
                                break;
                            case 2:
                                mese = 7;
                                break;
                            case 3:
                                mese = 10;
                                break;
                            case 4:
                                mese = 1;
                                anno++;
                                break;
                        }

                        if (mese == 12)
                        {
                            mese = 1;
                            anno++;
                        }
                        if ((periodo == 4) && (versamentoivtrimestre == false || versamentoivtrimestre == null))
                            mese = 0;
                    }


                    if (mese != 0)
                    {
                        bool aggiorna = false;
                        int idtributo = 0;
                        codicetributo = tributo.ToString("####");

                        using (var db = new LibreriaDBContext())
                        {
                            var tributi = db.tributi.Include("tributiutilizzo").FirstOrDefault(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente && x.Anno == anno && x.Mese == mese && x.Codice == codicetributo);
                            if (tributi != null)
                            {
                                cancellatributo(tributi, saldotributo);
                                aggiorna = true;
                                idtributo = tributi.Id;
                                GestioneDB.Salvadati(db);
                            }
                        }
                        // The code row is removed in a fresh context after bridator usages have been
                        // cleared and saved, so the usage deletions are committed first.
                        // cancellatributo has already removed an unused 6099.
                        if (aggiorna)
                        {
                            using (var db = new LibreriaDBContext())
                            {
                                var tribut = db.tributi.First(x => x.Id == idtributo);
                                if (tribut != null)
                                {
                                    db.tributi.Remove(tribut);
                                    GestioneDB.Salvadati(db);
                                }
                            }
                        }
                    }
                    break;
            }
        }



        /// <summary>
        /// Books one "LI" usage against each credit with a non-zero ImportoUsato, linked to the
        /// given code. Each one is saved on bridator own, so a failure partway keeps the earlier ones.
        /// </summary>
        public static void AggiornaCrediti(ObservableCollection<CreditiImposta> ListaCrediti, Tributi tributo)
        {
            using (var db = new LibreriaDBContext())
            {
                // Only credits with a non-null, non-zero ImportoUsato get a usage. item.Id becomes
                // IdTributi, so it has to be the credit code row's Id, as LeggiCreditiImposta sets
                // it.
                foreach (var item in ListaCrediti.Where(x => !FunzioniNumeriche.IsNullOrZero(x.ImportoUsato)))
                {
                    tributiutilizzo tributiutilizzo = new tributiutilizzo();
                    tributiutilizzo.IdTributi = item.Id;
                    tributiutilizzo.Provenienza = "LI"; // liquidazione iva
                    tributiutilizzo.Importo = item.ImportoUsato.Value;
                    // The origin is the code that consumes the credit. LeggiTributo's "IM" sum and
                    // LeggiCreditiImposta's per-origin ImportoUsato both filter on this field.
                    tributiutilizzo.IdTributoProvenienza = tributo.Id;
                    db.tributiutilizzo.Add(tributiutilizzo);
                    GestioneDB.Salvadati(db);

                }

            }
        }
        #endregion


    }
}
