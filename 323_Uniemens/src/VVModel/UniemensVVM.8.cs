using GestioneAnagrafica.Model;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using Uniemens.DataAccess;
using Uniemens.Model;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : Libreria.ZENRELORModel
    {
        #region metodi

        /// <summary>
        /// Writes one employee's public-sector section. Each call reopens the file in append mode,
        /// so sections land in call order after whatever is already in it.
        /// </summary>
        private void CorpoFileUniemensINPDAP(Aziende recordazienda, UniemensINPDAP record)
        {
            // Scales the union-leave percentage to an integer, e.g. 0.5 * 1000 = 500. The int cast
            // truncates toward zero.
            decimal centinaio = 1000;
            // Scales the solidarity contribution for QuotaDatoreL166_91, e.g. 12.34 * 10 = 123.4,
            // truncated to 123.
            decimal dieci = 10;
            using (StreamWriter writer = new StreamWriter(NomeFileUniemens, true))
            {
                // The count goes up before anything is written, so an employee whose section fails
                // part-way is still counted.
                UniemensAziendeFileCorrente.NumeroDipendenti++;

                // SpaziFileUniemens is the nesting depth. Each line is indented by (depth - 1) * 3
                // spaces. Every opening tag raises the depth and every closing tag lowers it
                // before writing, so each open must be paired with a close or all later
                // indentation shifts.
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<D0_DenunciaIndividuale>");
                SpaziFileUniemens++;
                ScriviCampoUniemens(writer, "CFLavoratore", record.CodiceFiscale);
                ScriviCampoUniemens(writer, "Cognome", record.Cognome);
                ScriviCampoUniemens(writer, "Nome", record.Nome);
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<DatiSedeLavoro>");
                SpaziFileUniemens++;
                ScriviCampoUniemens(writer, "CodiceComune", record.CodiceComune);
                if (!String.IsNullOrEmpty(record.CodiceComune))
                {
                    Comuni com = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(z => z.CodiceCatastale == record.CodiceComune);
                    ScriviCampoUniemens(writer, "CAP", com.Cap.ToString("00000"));
                }
                SpaziFileUniemens--;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</DatiSedeLavoro>");
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<E0_PeriodoNelMese>");
                SpaziFileUniemens++;
                DateTime giornoiniziomese = new DateTime(AnnoCorrente, MeseCorrente, 1);
                // Last day of the current month, e.g. 2024-02-01 plus one month minus one day
                // gives 2024-02-29.
                DateTime giornofinemese = giornoiniziomese.AddMonths(1).AddDays(-1);

                // Clamps the period to the declared month. This overwrites the record's own dates,
                // so later users of the record see the clamped values. A missing termination date
                // becomes the month end.
                if (record.DataAssunzione < giornoiniziomese) record.DataAssunzione = giornoiniziomese;
                if ((record.DataCessazione == null) || (record.DataCessazione > giornofinemese)) record.DataCessazione = giornofinemese;

                ScriviCampoUniemens(writer, "GiornoInizio", DataUniemens(record.DataAssunzione.Value));
                ScriviCampoUniemens(writer, "GiornoFine", DataUniemens(record.DataCessazione.Value));
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<InquadramentoLavPA>");
                SpaziFileUniemens++;
                ScriviCampoUniemens(writer, "TipoImpiego", record.InpdapTipoImpiego.ToString());
                ScriviCampoUniemens(writer, "TipoServizio", record.InpdapTipoServizio.ToString());
                ScriviCampoUniemens(writer, "Contratto", record.CodiceContratto);
                ScriviCampoUniemens(writer, "Qualifica", record.InpdapQualifica);
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.InpdapAspettativaSindacaleL30070))
                {
                    ScriviCampoUniemens(writer, "PercAspettativaL300_70", ((int)(record.InpdapAspettativaSindacaleL30070 * centinaio)).ToString());
                }
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.OrePartTime))
                {
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<PartTimePA>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(writer, "TipoPartTime", record.TipoPartTime);
                    // A null percentage stays null through the int? cast and is written as an
                    // empty value.
                    ScriviCampoUniemens(writer, "PercPartTime", ((int?)(record.PercPartTime * 1000)).ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</PartTimePA>");
                }
                SpaziFileUniemens--;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</InquadramentoLavPA>");
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<Gestioni>");
                SpaziFileUniemens++;
                Casse casse1 = record.Casse.FirstOrDefault(z => z.Tipo == "1");
                if (casse1 != null)
                {
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<GestPensionistica>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(writer, "CodGestione", casse1.CodiceDMA);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse1.Imponibile))
                        ScriviCampoUniemens(writer, "Imponibile", (Libreria.FunzioniNumeriche.Arrotonda((decimal)casse1.Imponibile, 0)).ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse1.Contributo))
                        ScriviCampoUniemens(writer, "Contributo", casse1.Contributo.ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse1.Contributo1percento))
                        ScriviCampoUniemens(writer, "Contrib1PerCento", casse1.Contributo1percento.ToString());
                    // Days useful for pension purposes are written only for employment type 2.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.InpdapTipoImpiego) && (int?)(record.InpdapTipoImpiego) == 2)
                        ScriviCampoUniemens(writer, "GiorniUtiliFiniPensionistici", record.GiorniLavorati.ToString());
                    ScriviCampoUniemens(writer, "StipendioTabellare", record.StipendioTabellare.ToString());
                    ScriviCampoUniemens(writer, "RetribIndivAnzianita", record.RetribIndivAnzianita.ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.ContributoSolidarietaPrevCompl))
                    {
                        ScriviCampoUniemens(writer, "QuotaDatoreL166_91", ((int)(record.ContributoSolidarietaPrevCompl * dieci)).ToString());
                        ScriviCampoUniemens(writer, "ContributoL166_91", record.ContributoSolidarietaPrevCompl.ToString());
                    }
                    // One RecuperoSgravi block is written per relief, in list order.
                    if (casse1.ListaSgravi.Count() != 0)
                    {
                        foreach (var sgravio in casse1.ListaSgravi)
                        {
                            writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<RecuperoSgravi>");
                            SpaziFileUniemens++;
                            ScriviCampoUniemens(writer, "AnnoRif", sgravio.Anno.ToString());
                            ScriviCampoUniemens(writer, "MeseRif", sgravio.Mese.ToString());
                            ScriviCampoUniemens(writer, "CodiceRecupero", sgravio.Codice);
                            // Code 49 relief may not exceed the fund's taxable amount. When it
                            // does, it is capped and bridator amount is recomputed at 7 % to two
                            // decimals, e.g. a cap of 1000 gives 70.00. This also changes the
                            // relief object itself.
                            if ((sgravio.Codice == "49") && (sgravio.Imponibile > Libreria.FunzioniNumeriche.ToDecimal(casse1.Imponibile)))
                            {
                                sgravio.Imponibile = Libreria.FunzioniNumeriche.ToDecimal(casse1.Imponibile);
                                sgravio.Importo = (Libreria.FunzioniNumeriche.Arrotonda((sgravio.Imponibile * 7) / 100, 2));
                            }
                            // AltroImponibile is written only for these codes, and only when their
                            // taxable amount is non-zero. It is rounded to whole units.
                            if (((sgravio.Codice == "38") || (sgravio.Codice == "39") || (sgravio.Codice == "40") || (sgravio.Codice == "44") || (sgravio.Codice == "28") || (sgravio.Codice == "45") || (sgravio.Codice == "46") || (sgravio.Codice == "47") || (sgravio.Codice == "48") || (sgravio.Codice == "49")) && !Libreria.FunzioniNumeriche.IsNullOrZero(sgravio.Imponibile))
                            {
                                ScriviCampoUniemens(writer, "AltroImponibile", (Libreria.FunzioniNumeriche.Arrotonda(sgravio.Imponibile, 0)).ToString());
                            }
                            ScriviCampoUniemens(writer, "Importo", (sgravio.Importo).ToString());
                            SpaziFileUniemens--;
                            writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</RecuperoSgravi>");
                            // For codes 48 and 49, when the relief covers less than the fund's
                            // taxable amount, the remainder goes into a separate code 57 block
                            // with zero amount. This block is written after the first one is
                            // closed, so the two are siblings. Example: fund 1500, relief 1000
                            // gives AltroImponibile 500.
                            if (((sgravio.Codice == "49") || (sgravio.Codice == "48")) && (Libreria.FunzioniNumeriche.ToDecimal(sgravio.Imponibile) != Libreria.FunzioniNumeriche.ToDecimal(casse1.Imponibile)))
                            {
                                // Nothing is written when the remainder rounds to zero or below.
                                if (Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(casse1.Imponibile) - Libreria.FunzioniNumeriche.ToDecimal(sgravio.Imponibile), 0) > 0)
                                {
                                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<RecuperoSgravi>");
                                    SpaziFileUniemens++;

                                    ScriviCampoUniemens(writer, "AnnoRif", sgravio.Anno.ToString());
                                    ScriviCampoUniemens(writer, "MeseRif", sgravio.Mese.ToString());
                                    ScriviCampoUniemens(writer, "CodiceRecupero", "57");
                                    ScriviCampoUniemens(writer, "AltroImponibile", (Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(casse1.Imponibile) - Libreria.FunzioniNumeriche.ToDecimal(sgravio.Imponibile), 0)).ToString());
                                    ScriviCampoUniemens(writer, "Importo", "0");
                                    SpaziFileUniemens--;
                                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</RecuperoSgravi>");
                                }
                            }
                        }
                    }
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</GestPensionistica>");
                }
                var casse2 = record.Casse.FirstOrDefault(z => z.Tipo == "6");
                if (casse2 != null)
                {
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<GestPrevidenziale>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(writer, "CodGestione", casse2.CodiceDMA);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse2.Imponibile))
                        ScriviCampoUniemens(writer, "Imponibile", Libreria.FunzioniNumeriche.Arrotonda((decimal)casse2.Imponibile, 0).ToString());
                    // Unlike Imponibile above, the TFR taxable amount is written unrounded and
                    // even when it is zero or null.
                    ScriviCampoUniemens(writer, "ImponibileTFR", casse2.Imponibile.ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse2.Contributo))
                        ScriviCampoUniemens(writer, "ContributoTFR", casse2.Contributo.ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</GestPrevidenziale>");
                }
                var casse3 = record.Casse.FirstOrDefault(z => z.Tipo == "9");
                if (casse3 != null)
                {
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<GestCredito>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(writer, "CodGestione", casse3.CodiceDMA);
                    // The credit fund membership flag is set only when no fund of another type is
                    // present on the record.
                    Casse altracassa = record.Casse.FirstOrDefault(z => z.Tipo != "9");
                    if (altracassa is null) ScriviCampoUniemens(writer, "AderenteCredito45_2007", "1");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse3.Imponibile))
                        ScriviCampoUniemens(writer, "Imponibile", Libreria.FunzioniNumeriche.Arrotonda((decimal)casse3.Imponibile, 0).ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse3.Contributo))
                        ScriviCampoUniemens(writer, "Contributo", casse3.Contributo.ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</GestCredito>");
                }
                var casse4 = record.Casse.FirstOrDefault(z => z.Tipo == "8");
                if (casse4 != null)
                {
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<ENPDEP>");
                    SpaziFileUniemens++;
                    ScriviCampoUniemens(writer, "CodGestione", casse4.CodiceDMA);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse4.Imponibile))
                        ScriviCampoUniemens(writer, "Imponibile", Libreria.FunzioniNumeriche.Arrotonda((decimal)casse4.Imponibile, 0).ToString());
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(casse4.Contributo))
                        ScriviCampoUniemens(writer, "Contributo", casse4.Contributo.ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</ENPDEP>");
                }

                SpaziFileUniemens--;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</Gestioni>");

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.InpdapMotivoCessazione))
                    ScriviCampoUniemens(writer, "CodiceCessazione", record.InpdapMotivoCessazione.ToString());
                // The number of monthly payments is written only for 14 to 17, scaled by 10000,
                // e.g. 15 gives 150000.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.NumeroMensilita) && ((int?)record.NumeroMensilita >= 14) && ((int?)record.NumeroMensilita <= 17))
                    ScriviCampoUniemens(writer, "NumMensilita", ((int?)(record.NumeroMensilita * 10000)).ToString());
                SpaziFileUniemens--;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</E0_PeriodoNelMese>");
                SpaziFileUniemens--;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</D0_DenunciaIndividuale>");
            }
        }

        /// <summary>
        /// Writes the sports and entertainment section for one company registration number. It
        /// starts a new per-company totals entry, marked with the -ENPALS suffix, and makes it
        /// current, so all later counts and totals go to this entry.
        /// </summary>
        private void CorpoFileUniemensEnpals(Aziende recordazienda, string matricola, ObservableCollection<Uniemensenpals> testate, StreamWriter writer)
        {
            UniemensAziendeFileCorrente = new UniemensAziendeFile { RagionprineVaneAzienda = AziendaCalcolata + "-ENPALS", Matricola = matricola };
            ListaUniemensAziendeFile.Add(UniemensAziendeFileCorrente);
            // The registration number is split into a 6-character group code and a 3-character
            // activity number. A non-empty value shorter than 9 characters makes Substring throw.
            if (!String.IsNullOrEmpty(matricola))
            {
                ScriviCampoUniemens(writer, "CodiceGruppo", matricola.Substring(0, 6));
                ScriviCampoUniemens(writer, "NumeroAttivita", matricola.Substring(6, 3));
            }
            foreach (var testata in testate)
            {
                UniemensAziendeFileCorrente.NumeroDipendenti++;
                // Here the depth is raised before the opening tag and lowered after the closing
                // one, the reverse of the public-sector method. The depth still comes back to
                // where it started for each employee.
                SpaziFileUniemens++;
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<DenIndivPosSportSpet>");
                // Pay details are queried once per employee.
                var dettagli = provider.GetDettaglioEnpals(testata.Id);
                ScriviCampoUniemens(writer, "CodiceFiscaleLavoratore", testata.CodiceFiscale);
                ScriviCampoUniemens(writer, "Cognome", testata.Cognome);
                ScriviCampoUniemens(writer, "Nome", testata.Nome);
                ScriviCampoUniemens(writer, "ProvinciaLuogoLavoro", testata.ProvinciaLuogoLavoro);
                foreach (var dettaglio in dettagli)
                {
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(dettaglio.ImportoRetribuzione))
                        UniemensAziendeFileCorrente.Imponibile += (int)dettaglio.ImportoRetribuzione.Value;
                    SpaziFileUniemens++;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<DatiRetribuzione>");
                    SpaziFileUniemens++;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<Periodo>");
                    SpaziFileUniemens++;
                    // Both period dates must be present; .Value throws on null.
                    ScriviCampoUniemens(writer, "DataInizio", dettaglio.PeriodoDal.Value.ToString("yyyy-MM-dd"));
                    ScriviCampoUniemens(writer, "DataFine", dettaglio.PeriodoAl.Value.ToString("yyyy-MM-dd"));
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</Periodo>");
                    ScriviCampoUniemens(writer, "NumeroGiorniLavorati", dettaglio.NumeroGiorniLavorati.ToString());
                    ScriviCampoUniemens(writer, "CodiceQualifica", dettaglio.CodiceQualifica);
                    ScriviCampoUniemens(writer, "TipoRapporto", dettaglio.TipoRapporto);
                    ScriviCampoUniemens(writer, "CodiceRetribuzione", dettaglio.CodiceRetribuzione);
                    // Amounts are written in cents, truncated, e.g. 12.345 becomes 1234.
                    ScriviCampoUniemens(writer, "ImportoRetribuzione", Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(dettaglio.ImportoRetribuzione) * 100).ToString());
                    ScriviCampoUniemens(writer, "CodiceAliquota", dettaglio.CodiceAliquota);
                    // The relief block is written only when a relieved amount exists. Bridator depth
                    // changes net to zero.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(dettaglio.ImportoAgevolato))
                    {
                        SpaziFileUniemens++;
                        writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<Agevolazione>");
                        SpaziFileUniemens++;
                        ScriviCampoUniemens(writer, "Codice", dettaglio.CodiceAgevolazione);
                        ScriviCampoUniemens(writer, "ImportoAgevolato", Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(dettaglio.ImportoAgevolato) * 100).ToString());
                        SpaziFileUniemens--;
                        writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</Agevolazione>");
                        SpaziFileUniemens--;
                    }
                    SpaziFileUniemens++;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "<Contributo>");
                    SpaziFileUniemens++;
                    decimal contributonormale = dettaglio.ContributoNormale.GetValueOrDefault();
                    // The normal contribution is written net of the relieved amount. It is
                    // truncated to whole units before the * 100, e.g. 100.75 - 10.20 = 90.55 gives
                    // 9000, unlike the other amounts, which keep their cents.
                    contributonormale -= dettaglio.ImportoAgevolato.GetValueOrDefault();
                    ScriviCampoUniemens(writer, "Normale", (Math.Truncate(contributonormale) * 100).ToString());
                    ScriviCampoUniemens(writer, "Aggiuntivo", Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(dettaglio.ContributoAggiuntivo) * 100).ToString());
                    ScriviCampoUniemens(writer, "Solidarieta", Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(dettaglio.ContributoSolidarieta) * 100).ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</Contributo>");
                    SpaziFileUniemens--;
                    // Pension deductions are written only when positive.
                    if (Libreria.FunzioniNumeriche.ToDecimal(dettaglio.TrattenutaPensione) > 0)
                        ScriviCampoUniemens(writer, "TrattenutePensioni", Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(dettaglio.TrattenutaPensione) * 100).ToString());
                    SpaziFileUniemens--;
                    writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</DatiRetribuzione>");
                    SpaziFileUniemens--;
                }
                writer.WriteLine(new string(' ', (SpaziFileUniemens - 1) * 3) + "</DenIndivPosSportSpet>");
                SpaziFileUniemens--;
            }
        }
        #endregion

    }
}
