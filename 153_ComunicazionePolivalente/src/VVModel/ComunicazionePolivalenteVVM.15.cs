/*
 * Writes the FA, SA, BL, FE and FR sections of one module to an open StreamWriter, one method per
 * section. Each method keeps only the current spesometro's rows whose NumeroModulo matches,
 * numbers them with a counter that starts again from zero on every call, and looks up each row's
 * customer or supplier by IdClifor into the shared CliforCorrente. Every field goes out through
 * Componirigo with the section code, the progressive number, a field number and an S or D kind.
 * Before that, amounts are cut to whole numbers, flags become a space-padded "1", and dates become
 * leading spaces followed by ddMMyyyy.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Data;
using System.IO;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using ComunicazionePolivalente.Model;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Writes the FA section for one module, one progressive number per FA row. After the
        /// identifier or summary flag come the operation counts, the NoleggioLeasing value and the
        /// active and passive totals, as fields 4 to 16.
        /// </summary>
        private void CreaQuadroFA(StreamWriter sw, int modulo, string tiporecord)
        {
            // With no FA row for this module, the method returns before writing anything, so a
            // module without FA data leaves no FA records in the file.
            if (SpesometroCorrente.ListaQuadroFA.Count(item => item.NumeroModulo == modulo) == 0) return;

            // Progressive numbers are local to this call, so the first FA row of every module is
            // number 1.
            int progressivo = 0;
            foreach (var fa in SpesometroCorrente.ListaQuadroFA.Where(item => item.NumeroModulo == modulo))
            {
                // The counter is raised before anything is written, so the first row is written
                // with progressivo 1, not 0.
                progressivo++;
                // First throws InvalidOperationException when no customer or supplier has this
                // Id, which stops the whole file. CliforCorrente is shared state and is
                // left pointing at the last row processed.
                CliforCorrente = ListaClientiFornitori.First(item => item.Id == fa.IdClifor);


                // A summary document gets the flag in field 3 and no VAT number or tax code.
                // Otherwise field 1 (VAT number) is preferred, and field 2 (tax code) is used only
                // when there is no VAT number.
                if (fa.swDocumentoRiepilogativo == true)
                {
                    Componirigo(sw, "               1", modulo, tiporecord, "FA", progressivo, 3, "D");
                }
                else
                {
                    // When both the VAT number and the tax code are empty, the row has no
                    // identifier field at all, but its other fields are still written.
                    if (!string.IsNullOrEmpty(CliforCorrente.PartitaIva))
                        Componirigo(sw, CliforCorrente.PartitaIva, modulo, tiporecord, "FA", progressivo, 1, "S");
                    else
                    {
                        if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                            Componirigo(sw, CliforCorrente.CodiceFiscale.ToUpper(), modulo, tiporecord, "FA", progressivo, 2, "S");
                    }
                }

                // Operation counts are written without a cast, using only digit placeholders. A
                // count of 12 gives "12", and a zero or null count is skipped entirely.
                if (!FunzioniNumeriche.IsNullOrZero(fa.NumeroOperazioniAttive))
                    Componirigo(sw, fa.NumeroOperazioniAttive.Value.ToString("################"), modulo, tiporecord, "FA", progressivo, 4, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fa.NumeroOperazioniPassive))
                    Componirigo(sw, fa.NumeroOperazioniPassive.Value.ToString("################"), modulo, tiporecord, "FA", progressivo, 5, "D");

                // NoleggioLeasing is passed on with no emptiness check, unlike the numeric fields
                // around it.
                Componirigo(sw, fa.NoleggioLeasing, modulo, tiporecord, "FA", progressivo, 6, "S");

                // The cast to int drops the fractional part towards zero before formatting:
                // 1234.99 is written as "1234", and -5.7 as "-5". The null-or-zero check is made
                // on the original value, so 0.4 passes the check and is then formatted from 0.
                if (!FunzioniNumeriche.IsNullOrZero(fa.AttiveTotaleOperazioni))
                    Componirigo(sw, ((int)fa.AttiveTotaleOperazioni.Value).ToString("################"), modulo, tiporecord, "FA", progressivo, 7, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fa.AttiveTotaleImposta))
                    Componirigo(sw, ((int)fa.AttiveTotaleImposta.Value).ToString("################"), modulo, tiporecord, "FA", progressivo, 8, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fa.AttiveOperazioniIvaNonEsposta))
                    Componirigo(sw, ((int)fa.AttiveOperazioniIvaNonEsposta.Value).ToString("################"), modulo, tiporecord, "FA", progressivo, 9, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fa.AttiveNoteVariazioneDebito))
                    Componirigo(sw, ((int)fa.AttiveNoteVariazioneDebito.Value).ToString("################"), modulo, tiporecord, "FA", progressivo, 10, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fa.AttiveImpostaNoteVariazioneDebito))
                    Componirigo(sw, ((int)fa.AttiveImpostaNoteVariazioneDebito.Value).ToString("################"), modulo, tiporecord, "FA", progressivo, 11, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fa.PassiveTotaleOperazioni))
                    Componirigo(sw, ((int)fa.PassiveTotaleOperazioni.Value).ToString("################"), modulo, tiporecord, "FA", progressivo, 12, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fa.PassiveTotaleImposta))
                    Componirigo(sw, ((int)fa.PassiveTotaleImposta.Value).ToString("################"), modulo, tiporecord, "FA", progressivo, 13, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fa.PassiveOperazioniIvaNonEsposta))
                    Componirigo(sw, ((int)fa.PassiveOperazioniIvaNonEsposta.Value).ToString("################"), modulo, tiporecord, "FA", progressivo, 14, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fa.PassiveNoteVariazioneCredito))
                    Componirigo(sw, ((int)fa.PassiveNoteVariazioneCredito.Value).ToString("################"), modulo, tiporecord, "FA", progressivo, 15, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fa.PassiveImpostaNoteVariazioneCredito))
                    Componirigo(sw, ((int)fa.PassiveImpostaNoteVariazioneCredito.Value).ToString("################"), modulo, tiporecord, "FA", progressivo, 16, "D");
            }
        }

        /// <summary>
        /// Writes the SA section: tax code, operation count, total amount and NoleggioLeasing for
        /// each SA row of the module, as fields 1 to 4.
        /// </summary>
        private void CreaQuadroSA(StreamWriter sw, int modulo, string tiporecord)
        {
            // The same filter is used by this early-exit count and by the loop below, so the loop
            // never runs when the count is zero.
            if (SpesometroCorrente.ListaQuadroSA.Count(item => (string.IsNullOrEmpty(item.NumeroOperazioni.ToString()) == false) && item.NumeroModulo == modulo) == 0) return;

            int progressivo = 0;
            foreach (var sa in SpesometroCorrente.ListaQuadroSA.Where(item => string.IsNullOrEmpty(item.NumeroOperazioni.ToString()) == false && item.NumeroModulo == modulo))
            {
                progressivo++;
                // The SA section uses only the tax code. A customer with a VAT number but no tax
                // code gets no field 1.
                CliforCorrente = ListaClientiFornitori.First(item => item.Id == sa.IdClifor);

                if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                    Componirigo(sw, CliforCorrente.CodiceFiscale.ToUpper(), modulo, tiporecord, "SA", progressivo, 1, "S");

                // NumeroOperazioni and ImportoComplessivo are read directly here, with no .Value,
                // unlike the nullable amounts in the other sections.
                if (!FunzioniNumeriche.IsNullOrZero(sa.NumeroOperazioni))
                    Componirigo(sw, sa.NumeroOperazioni.ToString("################"), modulo, tiporecord, "SA", progressivo, 2, "D");

                // ImportoComplessivo is cut to int before formatting, so 2500.80 is written as
                // "2500".
                if (!FunzioniNumeriche.IsNullOrZero(sa.ImportoComplessivo))
                    Componirigo(sw, ((int)sa.ImportoComplessivo).ToString("################"), modulo, tiporecord, "SA", progressivo, 3, "D");

                // Field 4 is passed to Componirigo for every SA row, whatever its value.
                Componirigo(sw, sa.NoleggioLeasing, modulo, tiporecord, "SA", progressivo, 4, "S");
            }
        }

        /// <summary>
        /// Writes the BL section. Each BL row produces a block of records: identity, three flags,
        /// then the amount groups, each with its own progressive number.
        /// </summary>
        private void CreaQuadroBL(StreamWriter sw, int modulo, string tiporecord)
        {
            // Modules with no BL row return here without writing anything.
            if (SpesometroCorrente.ListaQuadroBL.Count(item => item.NumeroModulo == modulo) == 0) return;

            int progressivo = 0;
            foreach (var bl in SpesometroCorrente.ListaQuadroBL.Where(item => item.NumeroModulo == modulo))
            {
                progressivo++;
                CliforCorrente = ListaClientiFornitori.First(item => item.Id == bl.IdClifor);
                // The personal data come from the anagrafica linked to the customer or supplier,
                // fetched once per row. The choice between the individual and the company layout
                // rests on its TipoSoggetto.
                var anagraficabl = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);

                // Individuals fill fields 1 to 6: surname, name, birth date, birthplace, province
                // and a municipality code. Any other subject fills fields 7 to 10: name, locality,
                // municipality code and address.
                if (GestioneAnagrafica.Varie.PersonaFisica(anagraficabl.TipoSoggetto))
                {
                    Componirigo(sw, anagraficabl.Cognome.ToUpper(), modulo, tiporecord, "BL", progressivo, 1, "S");

                    Componirigo(sw, anagraficabl.Nome.ToUpper(), modulo, tiporecord, "BL", progressivo, 2, "S");

                    if (!FunzioniNumeriche.IsNullOrZero(anagraficabl.DataNascita))
                    {
                        // The birth date is built from leading spaces plus day, month and
                        // four-digit year. For example, 5 March 1970 becomes the spaces followed
                        // by "05031970".
                        string mydati = "        " + anagraficabl.DataNascita.Value.Day.ToString("00") + anagraficabl.DataNascita.Value.Month.ToString("00") + anagraficabl.DataNascita.Value.Year.ToString("0000");
                        Componirigo(sw, mydati, modulo, tiporecord, "BL", progressivo, 3, "D");
                    }

                    // FirstOrDefault yields null when no municipality has this cadastral code, and
                    // the next line then dereferences it.
                    Comuni mioc = RicercaComuneProvider.ListaComuni.FirstOrDefault(item => item.CodiceCatastale == anagraficabl.LuogoNascita);
                    Componirigo(sw, mioc.Descrizione.ToUpper(), modulo, tiporecord, "BL", progressivo, 4, "S");
                    // Cadastral codes that start with "Z" get "EE" in field 5 instead of the
                    // municipality's CodiceAuto.
                    if (mioc.CodiceCatastale.StartsWith("Z"))
                        Componirigo(sw, "EE", modulo, tiporecord, "BL", progressivo, 5, "S");
                    else
                        Componirigo(sw, mioc.CodiceAuto.ToUpper(), modulo, tiporecord, "BL", progressivo, 5, "S");

                    // Field 6 takes CodiceErario from the legal municipality when ComuneLegale is
                    // set, and from the birthplace otherwise. The "000" format pads it to three
                    // digits, so 7 becomes "007".
                    if (!string.IsNullOrEmpty(anagraficabl.ComuneLegale))
                    {
                        Comuni miocr = RicercaComuneProvider.ListaComuni.FirstOrDefault(item => item.CodiceCatastale == anagraficabl.ComuneLegale);
                        Componirigo(sw, miocr.CodiceErario.ToString("000"), modulo, tiporecord, "BL", progressivo, 6, "D");
                    }
                    else
                    {
                        Componirigo(sw, mioc.CodiceErario.ToString("000"), modulo, tiporecord, "BL", progressivo, 6, "D");
                    }

                }
                else
                {
                    // The name here comes from CliforCorrente, while the locality and address come
                    // from the anagrafica.
                    Componirigo(sw, CliforCorrente.RagionprineVane.ToUpper(), modulo, tiporecord, "BL", progressivo, 7, "S");
                    // The municipality found for ComuneLegale supplies CodiceErario for field 9 in
                    // every case. It supplies the description for field 8 only when LocalitaLegale
                    // is empty.
                    Comuni myco = RicercaComuneProvider.ListaComuni.FirstOrDefault(item => item.CodiceCatastale == anagraficabl.ComuneLegale);
                    if(! string.IsNullOrEmpty(anagraficabl.LocalitaLegale))
                        Componirigo(sw, anagraficabl.LocalitaLegale.ToUpper(), modulo, tiporecord, "BL", progressivo, 8, "S");
                    else
                        Componirigo(sw, myco.Descrizione.ToUpper(), modulo, tiporecord, "BL", progressivo, 8, "S");

                    Componirigo(sw, myco.CodiceErario.ToString("000"), modulo, tiporecord, "BL", progressivo, 9, "D");

                    if (!string.IsNullOrEmpty(anagraficabl.IndirizzoLegaleCompleto))
                        Componirigo(sw, anagraficabl.IndirizzoLegaleCompleto.ToUpper(), modulo, tiporecord, "BL", progressivo, 10, "S");
                }

                // The VAT number and the three flags share a new progressive number, separate from
                // the identity fields.
                progressivo++;

                // Field 1 gets the VAT number with no emptiness check, unlike the FA and FE
                // sections.
                Componirigo(sw, CliforCorrente.PartitaIva, modulo, tiporecord, "BL", progressivo, 1, "S");

                // Each flag is written only when it is true. False or null flags leave their field
                // absent.
                if (bl.swBlackList == true) Componirigo(sw, "               1", modulo, tiporecord, "BL", progressivo, 2, "D");
                if (bl.swNonResidente == true) Componirigo(sw, "               1", modulo, tiporecord, "BL", progressivo, 3, "D");
                if (bl.swAcquistiNonResidente == true) Componirigo(sw, "               1", modulo, tiporecord, "BL", progressivo, 4, "D");

                // Each amount pair, active and passive, gets bridator own progressive number even when
                // both amounts are zero, so the numbering stays fixed at seven per row.
                progressivo++;
                if (!FunzioniNumeriche.IsNullOrZero(bl.AttiveImporto)) Componirigo(sw, ((int)bl.AttiveImporto.Value).ToString("################"), modulo, tiporecord, "BL", progressivo, 1, "D");
                if (!FunzioniNumeriche.IsNullOrZero(bl.AttiveImposta)) Componirigo(sw, ((int)bl.AttiveImposta.Value).ToString("################"), modulo, tiporecord, "BL", progressivo, 2, "D");

                progressivo++;
                if (!FunzioniNumeriche.IsNullOrZero(bl.AttiveCessioneImporto)) Componirigo(sw, ((int)bl.AttiveCessioneImporto.Value).ToString("################"), modulo, tiporecord, "BL", progressivo, 1, "D");
                if (!FunzioniNumeriche.IsNullOrZero(bl.AttivePrestazioniImporto)) Componirigo(sw, ((int)bl.AttivePrestazioniImporto.Value).ToString("################"), modulo, tiporecord, "BL", progressivo, 2, "D");

                progressivo++;
                if (!FunzioniNumeriche.IsNullOrZero(bl.AttiveNoteImporto)) Componirigo(sw, ((int)bl.AttiveNoteImporto.Value).ToString("################"), modulo, tiporecord, "BL", progressivo, 1, "D");
                if (!FunzioniNumeriche.IsNullOrZero(bl.AttiveNoteImposta)) Componirigo(sw, ((int)bl.AttiveNoteImposta.Value).ToString("################"), modulo, tiporecord, "BL", progressivo, 2, "D");

                progressivo++;
                if (!FunzioniNumeriche.IsNullOrZero(bl.PassiveImporto)) Componirigo(sw, ((int)bl.PassiveImporto.Value).ToString("################"), modulo, tiporecord, "BL", progressivo, 1, "D");
                if (!FunzioniNumeriche.IsNullOrZero(bl.PassiveImposta)) Componirigo(sw, ((int)bl.PassiveImposta.Value).ToString("################"), modulo, tiporecord, "BL", progressivo, 2, "D");

                progressivo++;
                if (!FunzioniNumeriche.IsNullOrZero(bl.PassiveNonSoggettoIva)) Componirigo(sw, ((int)bl.PassiveNonSoggettoIva.Value).ToString("################"), modulo, tiporecord, "BL", progressivo, 1, "D");

                progressivo++;
                if (!FunzioniNumeriche.IsNullOrZero(bl.PassiveNoteImporto)) Componirigo(sw, ((int)bl.PassiveNoteImporto.Value).ToString("################"), modulo, tiporecord, "BL", progressivo, 1, "D");
                if (!FunzioniNumeriche.IsNullOrZero(bl.PassiveNoteImposta)) Componirigo(sw, ((int)bl.PassiveNoteImposta.Value).ToString("################"), modulo, tiporecord, "BL", progressivo, 2, "D");
            }
        }

        /// <summary>
        /// Writes the FE section: identifier, flags, NoleggioLeasing, one date, invoice number,
        /// amount, tax and a flag for large amounts, for each FE row of the module that has an
        /// invoice number.
        /// </summary>
        private void CreaQuadroFE(StreamWriter sw, int modulo, string tiporecord)
        {
            // The limit is compared with the uncut amount, so 999999.50 triggers field 12 even
            // though field 10 is written as "999999".
            Int32 max_importo_fattura_senza_nominativi = 999999; // superata questa registrazione deve riportare i dati obbilgatori

            if (SpesometroCorrente.ListaQuadroFE.Count(item => (string.IsNullOrEmpty(item.NumeroFattura) == false) && item.NumeroModulo == modulo) == 0) return;

            int progressivo = 0;
            foreach (var fe in SpesometroCorrente.ListaQuadroFE.Where(item => (string.IsNullOrEmpty(item.NumeroFattura) == false) && item.NumeroModulo == modulo))
            {
                progressivo++;
                CliforCorrente = ListaClientiFornitori.First(item => item.Id == fe.IdClifor);

                if (!string.IsNullOrEmpty(CliforCorrente.PartitaIva))
                {
                    Componirigo(sw, CliforCorrente.PartitaIva, modulo, tiporecord, "FE", progressivo, 1, "S");
                }
                else
                {
                    if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                    {
                        Componirigo(sw, CliforCorrente.CodiceFiscale.ToUpper(), modulo, tiporecord, "FE", progressivo, 2, "S");
                    }
                }

                if (fe.swDocumentoRiepilogativo == true)
                {
                    Componirigo(sw, "               1", modulo, tiporecord, "FE", progressivo, 3, "D");
                }
                if (fe.swIvaNonEsposta == true)
                {
                    Componirigo(sw, "               1", modulo, tiporecord, "FE", progressivo, 4, "D");
                }

                Componirigo(sw, fe.NoleggioLeasing, modulo, tiporecord, "FE", progressivo, 5, "S");

                if (fe.swAutoFattura == true)
                {
                    Componirigo(sw, "               1", modulo, tiporecord, "FE", progressivo, 6, "D");
                }


                // Only one date is written per row. The registration date goes in field 8 when
                // present, and the document date goes in field 7 otherwise.
                if (!FunzioniNumeriche.IsNullOrZero(fe.DataRegistrazione))
                {
                    var xdataregistrazione = "        " + fe.DataRegistrazione.Value.Day.ToString("00") + fe.DataRegistrazione.Value.Month.ToString("00") + fe.DataRegistrazione.Value.Year.ToString("0000");
                    Componirigo(sw, xdataregistrazione, modulo, tiporecord, "FE", progressivo, 8, "D");
                }
                else
                {
                    // This branch reads DataDocumento.Value unconditionally. A row with neither
                    // date throws InvalidOperationException, which stops the rest of the output.
                    var dataregistrazione = "        " + fe.DataDocumento.Value.Day.ToString("00") + fe.DataDocumento.Value.Month.ToString("00") + fe.DataDocumento.Value.Year.ToString("0000");
                    Componirigo(sw, dataregistrazione, modulo, tiporecord, "FE", progressivo, 7, "D");
                }

                // NumeroFattura can't be empty here, because the row filter already excludes empty
                // invoice numbers. It is written upper-cased.
                Componirigo(sw, fe.NumeroFattura.ToUpper(), modulo, tiporecord, "FE", progressivo, 9, "S");

                if (!FunzioniNumeriche.IsNullOrZero(fe.Importo)) Componirigo(sw, ((int)fe.Importo.Value).ToString("################"), modulo, tiporecord, "FE", progressivo, 10, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fe.Imposta)) Componirigo(sw, ((int)fe.Imposta.Value).ToString("################"), modulo, tiporecord, "FE", progressivo, 11, "D");

                // The large-amount flag is checked after the amount and tax fields, so field 12 is
                // written last for the row.
                if (!FunzioniNumeriche.IsNullOrZero(fe.Importo) && fe.Importo > max_importo_fattura_senza_nominativi)
                {
                    Componirigo(sw, "               1", modulo, tiporecord, "FE", progressivo, 12, "D");
                }
            }
        }

        /// <summary>
        /// Writes the FR section for each FR row of the module: an identifier or summary flag,
        /// dates, three flags, amount, tax and a flag for large amounts. Unlike FE, rows are not
        /// filtered on the invoice number, and no invoice number is written.
        /// </summary>
        private void CreaQuadroFR(StreamWriter sw, int modulo, string tiporecord)
        {
            Int32 max_importo_fattura_senza_nominativi = 999999;

            // The FR filter matches on module number alone, so every FR row of the module produces
            // a progressive number.
            if (SpesometroCorrente.ListaQuadroFR.Count(item => item.NumeroModulo == modulo) == 0) return;

            int progressivo = 0;
            foreach (var fr in SpesometroCorrente.ListaQuadroFR.Where(item => item.NumeroModulo == modulo))
            {
                progressivo++;
                CliforCorrente = ListaClientiFornitori.First(item => item.Id == fr.IdClifor);
                // For FR, a summary document writes bridator flag in field 2 and no VAT number. A
                // supplier with only a tax code gets no identifier at all.
                if (fr.swDocumentoRiepilogativo == true)
                {
                    Componirigo(sw, "               1", modulo, tiporecord, "FR", progressivo, 2, "D");
                }
                else
                {
                    if (!string.IsNullOrEmpty(CliforCorrente.PartitaIva))
                    {
                        Componirigo(sw, CliforCorrente.PartitaIva, modulo, tiporecord, "FR", progressivo, 1, "S");
                    }
                }
                // Unlike FE, the two dates are independent. Field 4 (registration) and field 3
                // (document) can both be written, or neither of them.
                if (!FunzioniNumeriche.IsNullOrZero(fr.DataRegistrazione))
                {
                    var xdataregistrazione = "        " + fr.DataRegistrazione.Value.Day.ToString("00") + fr.DataRegistrazione.Value.Month.ToString("00") + fr.DataRegistrazione.Value.Year.ToString("0000");
                    Componirigo(sw, xdataregistrazione, modulo, tiporecord, "FR", progressivo, 4, "D");
                }
                // DataDocumento is checked with IsNullOrZero before .Value is read here, so a
                // missing document date only leaves field 3 out.
                if (!FunzioniNumeriche.IsNullOrZero(fr.DataDocumento))
                {
                    var dataregistrazione = "        " + fr.DataDocumento.Value.Day.ToString("00") + fr.DataDocumento.Value.Month.ToString("00") + fr.DataDocumento.Value.Year.ToString("0000");
                    Componirigo(sw, dataregistrazione, modulo, tiporecord, "FR", progressivo, 3, "D");
                }
                // Fields 5, 6 and 7 are written only for flags that are true, each as a
                // space-padded "1".
                if (fr.swIvaNonEsposta == true)
                {
                    Componirigo(sw, "               1", modulo, tiporecord, "FR", progressivo, 5, "D");
                }

                if (fr.swReverseCharge == true)
                {
                    Componirigo(sw, "               1", modulo, tiporecord, "FR", progressivo, 6, "D");
                }
                 
                if (fr.swAutoFattura == true)
                {
                    Componirigo(sw, "               1", modulo, tiporecord, "FR", progressivo, 7, "D");
                }
                    

                // Amount and tax are cut to int before formatting, as in FE: 1500.99 is written as
                // "1500".
                if (!FunzioniNumeriche.IsNullOrZero(fr.Importo)) Componirigo(sw, ((int)fr.Importo.Value).ToString("################"), modulo, tiporecord, "FR", progressivo, 8, "D");

                if (!FunzioniNumeriche.IsNullOrZero(fr.Imposta)) Componirigo(sw, ((int)fr.Imposta.Value).ToString("################"), modulo, tiporecord, "FR", progressivo, 9, "D");

                // The uncut amount is compared with 999999, so 1000000.00 sets field 10 and
                // 999999.00 does not.
                if (!FunzioniNumeriche.IsNullOrZero(fr.Importo) && fr.Importo > max_importo_fattura_senza_nominativi)
                {
                    Componirigo(sw, "               1", modulo, tiporecord, "FR", progressivo, 10, "D");
                }
            }
        }
    }
}
