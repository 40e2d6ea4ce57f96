/*
 * Writes the rows of five sections (NE, NR, DF, FN and SE) into an open StreamWriter for one
 * module number of the current spesometro. Each CreaQuadro method filters its section's list in
 * SpesometroCorrente by NumeroModulo. It returns at once when nothing matches; otherwise it walks
 * the matching entries and gives each a progressive number starting at 1. For each entry it stores
 * the counterpart from ListaClientiFornitori in the shared CliforCorrente field, then makes one
 * Componirigo call per field, passing the section code, the progressive, a field number and an "S"
 * or "D" kind. Dates go out as eight spaces plus ddMMyyyy, amounts as truncated integers, and an
 * amount above 999999 adds a fixed flag field.
 */
using System;
using System.Data;
using System.ComponentModel;
using System.Windows;
using System.IO;
using System.Linq;
using GestioneAnagrafica.Model;
using ComunicazionePolivalente.Model;
using System.ComponentModel.DataAnnotations;
using System.Windows.Controls;
using Libreria;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM: INotifyPropertyChanged
    {
        /// <summary>
        /// Writes the NE rows of one module: the counterpart identifier in field 1 or 2, a date in
        /// field 3 or 4, the document number in field 5, amount and tax in fields 6 and 7, and the
        /// flag in field 8. The tiporecord argument is passed unchanged to every Componirigo call.
        /// </summary>
        private void CreaQuadroNE(StreamWriter sw,int modulo,string tiporecord)
        {
            // Compared against Importo at the end of each entry; the same 999999 value is declared
            // locally in each of the five methods.
            decimal CodiceSpesometroSemplificato = 999999;
            //PARTE VI
            if (this.SpesometroCorrente.ListaQuadroNE.Where(x => x.NumeroModulo == modulo).Count() == 0) return;
            // Restarts at 0 on every call, so numbering is per section and per module; it is
            // incremented before any field is written, so the first entry is 1.
            int progressivo = 0;
            // The filter used by the emptiness check above is evaluated again here, and entries
            // are written in list order.
            foreach (Spesometrone ne in this.SpesometroCorrente.ListaQuadroNE.Where(x => x.NumeroModulo == modulo).AsEnumerable())
            {
                progressivo++;
                // First throws if no counterpart has the entry's IdClifor, which ends the whole
                // write. The match is kept in the class-level CliforCorrente. Field 1 gets the VAT
                // number as stored; only when it is empty does field 2 get the uppercased tax
                // code, and an entry with neither gets no identifier.
                CliforCorrente = this.ListaClientiFornitori.Where(x => x.Id == ne.IdClifor).First();
                //1 P IVA
                if (!string.IsNullOrEmpty(CliforCorrente.PartitaIva))
                    Componirigo(sw, CliforCorrente.PartitaIva, modulo, tiporecord, "NE", progressivo, 1, "S");
                else
                    //2 CF/CI
                    if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                    Componirigo(sw, CliforCorrente.CodiceFiscale.ToUpper(), modulo, tiporecord, "NE", progressivo, 2, "S");
                //3 Data Doc
                string datadocdefkx;
                // The registration date takes priority: when IsNullOrZero is false for it, the
                // date goes to field 4; otherwise the document date goes to field 3, so each entry
                // writes exactly one of the two.
                if (!ne.DataRegistrazione.IsNullOrZero())
                {
                    // Eight leading spaces, then a two-digit day, a two-digit month and a
                    // four-digit year; for 5 March 2021 this gives "        05032021", sixteen
                    // characters.
                    datadocdefkx = "        " + ne.DataRegistrazione.Value.Day.ToString("00") + ne.DataRegistrazione.Value.Month.ToString("00") + ne.DataRegistrazione.Value.Year.ToString("0000");
                    Componirigo(sw, datadocdefkx, modulo, tiporecord, "NE", progressivo, 4, "D");
                }else
                {
                    // This branch reads DataDocumento.Value without its own check, so it relies on
                    // the document date being set whenever the registration date is not.
                    datadocdefkx = "        " + ne.DataDocumento.Value.Day.ToString("00") + ne.DataDocumento.Value.Month.ToString("00") + ne.DataDocumento.Value.Year.ToString("0000");
                    Componirigo(sw, datadocdefkx, modulo, tiporecord, "NE", progressivo, 3, "D");
                }
                //4 Progressivo/Numero
                Componirigo(sw, ne.NumeroDocumento.ToUpper(), modulo, tiporecord, "NE", progressivo, 5, "S");
                //5 Totale
                if (!ne.Importo.IsNullOrZero())
                    Componirigo(sw, ((int)ne.Importo).ToString("################"), modulo, tiporecord, "NE", progressivo, 6, "D");
                //6 IVA
                if (!ne.Imposta.IsNullOrZero())
                    Componirigo(sw, ((int)ne.Imposta).ToString("################"), modulo, tiporecord, "NE", progressivo, 7, "D");
                // Fields 6 and 7 above cast to int, which drops the decimals (1234.99 becomes
                // "1234"). The all-# pattern adds no padding and no separators. The flag test uses
                // the decimal itself, so 999999.50 writes field 8 even though field 6 shows
                // 999999.
                if (!ne.Importo.IsNullOrZero())
                {
                    if (ne.Importo > CodiceSpesometroSemplificato)
                        //7 Codice fisso 1
                        Componirigo(sw, "               1", modulo, tiporecord, "NE", progressivo, 8, "D");
                }
            }
        }

        /// <summary>
        /// Writes the NR rows: the VAT number only in field 1, with no tax-code fallback; the
        /// document and registration dates in fields 2 and 3; amount and tax in fields 4 and 5; and
        /// the flag in field 6.
        /// </summary>
        private void CreaQuadroNR(StreamWriter sw, int modulo, string tiporecord)
        {
            decimal CodiceSpesometroSemplificato = 999999;
            //PARTE VI
            if (this.SpesometroCorrente.ListaQuadroNR.Where(x => x.NumeroModulo == modulo).Count() == 0) return;
            int progressivo = 0;
            foreach (Spesometronr nr in this.SpesometroCorrente.ListaQuadroNR.Where(x => x.NumeroModulo == modulo).AsEnumerable())
            {
                progressivo++;
                // Same lookup as in NE: First throws on an unknown IdClifor, and CliforCorrente is
                // overwritten for every entry.
                CliforCorrente = this.ListaClientiFornitori.Where(x => x.Id == nr.IdClifor).First();
                //1 P IVA
                if (!string.IsNullOrEmpty(CliforCorrente.PartitaIva))   
                    Componirigo(sw, CliforCorrente.PartitaIva, modulo, tiporecord, "NR", progressivo, 1, "S");
                //3 Data registrazione
                string datadocdefkx;
                // Unlike NE, the two dates are independent: an entry can write field 3 and field
                // 2, only one of them, or neither.
                if (!nr.DataRegistrazione.IsNullOrZero())
                {
                    // Same sixteen-character layout as the NE dates.
                    datadocdefkx = "        " + nr.DataRegistrazione.Value.Day.ToString("00") + nr.DataRegistrazione.Value.Month.ToString("00") + nr.DataRegistrazione.Value.Year.ToString("0000");
                    Componirigo(sw, datadocdefkx, modulo, tiporecord, "NR", progressivo, 3, "D");
                }
                //2 Data Doc
                if (!nr.DataDocumento.IsNullOrZero())
                {
                    // Read through .Value only after its own IsNullOrZero test, unlike the NE
                    // fallback.
                    datadocdefkx = "        " + nr.DataDocumento.Value.Day.ToString("00") + nr.DataDocumento.Value.Month.ToString("00") + nr.DataDocumento.Value.Year.ToString("0000");
                    Componirigo(sw, datadocdefkx, modulo, tiporecord, "NR", progressivo, 2, "D");
                }
                //4 IVA
                if (!nr.Importo.IsNullOrZero())
                    Componirigo(sw, ((int)nr.Importo).ToString("################"), modulo, tiporecord, "NR", progressivo, 4, "D");
                //5 IMPOSTA
                if (!nr.Imposta.IsNullOrZero())
                    Componirigo(sw, ((int)nr.Imposta).ToString("################"), modulo, tiporecord, "NR", progressivo, 5, "D");
                // Amounts in fields 4 and 5 were truncated to int, e.g. 1500.75 is written as
                // 1500. Field 6 carries the fixed 1 when Importo is above 999999.
                if (!nr.Importo.IsNullOrZero())
                {
                    if (nr.Importo > CodiceSpesometroSemplificato)
                        //9 Codice fisso 1
                        Componirigo(sw, "               1", modulo, tiporecord, "NR", progressivo, 6, "D");
                }
            }
        }

        /// <summary>
        /// Writes the DF rows, keyed on the counterpart's tax code instead of the VAT number: tax
        /// code in field 1, operation date in field 2, amount in field 3, NoleggioLeasing in field
        /// 4 and the flag in field 5.
        /// </summary>
        private void CreaQuadroDF(StreamWriter sw, int modulo, string tiporecord)
        {
            decimal CodiceSpesometroSemplificato = 999999;
            //PARTE VI
             if (this.SpesometroCorrente.ListaQuadroDF.Where(x => x.NumeroModulo == modulo).Count() == 0) return;
            int progressivo = 0;
            foreach (Spesometrodf df in this.SpesometroCorrente.ListaQuadroDF.Where(x => x.NumeroModulo == modulo).AsEnumerable())
            {
                progressivo++;
                // The emptiness test below is made on the uppercased tax code, and the same
                // uppercased value is written to field 1.
                CliforCorrente = this.ListaClientiFornitori.Where(x => x.Id == df.IdClifor).First();
               
                //1C.F. 
                if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale.ToUpper()))
                    Componirigo(sw, CliforCorrente.CodiceFiscale.ToUpper(), modulo, tiporecord, "DF", progressivo, 1, "S");
                //2 Data Doc
                if (!df.DataOperazione.IsNullOrZero())
                {
                    // DataOperazione is read without .Value, so this date is a plain value rather
                    // than a nullable one; the layout is again eight spaces plus ddMMyyyy.
                    string datadocdefkx = "        " + df.DataOperazione.Day.ToString("00") + df.DataOperazione.Month.ToString("00") + df.DataOperazione.Year.ToString("0000");
                    Componirigo(sw, datadocdefkx, modulo, tiporecord, "DF", progressivo, 2, "D");
                }
                //3 Importo
                if (!df.Importo.IsNullOrZero())
                    Componirigo(sw, ((int)df.Importo).ToString("################"), modulo, tiporecord, "DF", progressivo, 3, "D");
                //5 Leasing 
                Componirigo(sw, df.NoleggioLeasing, modulo, tiporecord, "DF", progressivo, 4, "S");
                // Field 4 above has no guard and is passed to Componirigo for every entry, unlike
                // the amount. The flag in field 5 follows the same above-999999 rule as the other
                // sections.
                if (!df.Importo.IsNullOrZero())
                {
                    if (df.Importo > CodiceSpesometroSemplificato)
                        //7 Codice fisso 1
                        Componirigo(sw, "               1", modulo, tiporecord, "DF", progressivo, 5, "D");
                }
            }
        }

        /// <summary>
        /// Writes the FN rows, which describe the counterpart by data from its Anagrafica record.
        /// Natural persons fill fields 1 to 6 and other subjects fill fields 7 to 10. Both then
        /// share the invoice date (11 or 12), number 13, leasing 14, amount 15, tax 16 and flag 17.
        /// </summary>
        private void CreaQuadroFN(StreamWriter sw, int modulo, string tiporecord)
        {
            decimal CodiceSpesometroSemplificato = 999999;
            //PARTE VI
            if (this.SpesometroCorrente.ListaQuadroFN.Where(x => x.NumeroModulo == modulo).Count() == 0) return;
            int progressivo = 0;
            foreach (Spesometrofn fn in this.SpesometroCorrente.ListaQuadroFN.Where(x => x.NumeroModulo == modulo).AsEnumerable())
            {
                progressivo++;
                CliforCorrente = this.ListaClientiFornitori.Where(x => x.Id == fn.IdClifor).First();
                // Loads the full registry record by the counterpart's IdAnagrafica; PersonaFisica
                // on its TipoSoggetto then picks the branch.
                Anagrafica anagraficaclifor = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);
                //1 PERSONE FISICHE
                if(GestioneAnagrafica.Varie.PersonaFisica(anagraficaclifor.TipoSoggetto))
                {
                    //Comune Clifor (residenza o luogo nascita)
                    string codicecomune;
                    // The municipality code is the legal one unless ctrEstero returns true for
                    // this record, in which case the birthplace code is used. The same code drives
                    // the lookup below and the test for field 5: a code beginning with Z writes
                    // the literal EE instead of the municipality's CodiceAuto.
                    if (!ctrEstero(anagraficaclifor)) codicecomune = anagraficaclifor.ComuneLegale; else codicecomune = anagraficaclifor.LuogoNascita;
                    // The match is on the cadastral code.
                    Comuni cmpp = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);
                    Componirigo(sw, anagraficaclifor.Cognome.ToUpper(), modulo, tiporecord, "FN", progressivo, 1, "S");
                    //2 Nome
                    Componirigo(sw, anagraficaclifor.Nome.ToUpper(), modulo, tiporecord, "FN", progressivo, 2, "S");
                    //3 Data nascita
                    if (!anagraficaclifor.DataNascita.IsNullOrZero())
                    {
                        // The birth date is optional; field 3 is left out when IsNullOrZero holds.
                        string datadocdefkx = "        " + anagraficaclifor.DataNascita.Value.Day.ToString("00") + anagraficaclifor.DataNascita.Value.Month.ToString("00") + anagraficaclifor.DataNascita.Value.Year.ToString("0000");
                        Componirigo(sw, datadocdefkx, modulo, tiporecord, "FN", progressivo, 3, "D");
                    }
                    //4 Comune
                    Componirigo(sw, cmpp.Descrizione.ToUpper(), modulo, tiporecord, "FN", progressivo, 4, "S");
                    //5 Stato
                    if (codicecomune.StartsWith("Z"))
                        Componirigo(sw, "EE", modulo, tiporecord, "FN", progressivo, 5, "S");
                    else
                        Componirigo(sw, cmpp.CodiceAuto.ToUpper(), modulo, tiporecord, "FN", progressivo, 5, "S");
                    // Field 6 is the municipality's CodiceErario padded to three digits, e.g. 37
                    // becomes "037".
                    Componirigo(sw, cmpp.CodiceErario.ToString("000"), modulo, tiporecord, "FN", progressivo, 6, "D");
                }
                else
                {
                    //7 Ragione
                    Componirigo(sw, CliforCorrente.RagionprineVane.ToUpper(), modulo, tiporecord, "FN", progressivo, 7, "S");
                    //8 Comune
                    Comuni cmpp = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaclifor.ComuneLegale);
                    // The municipality is looked up from the legal seat.
                    Componirigo(sw, cmpp.Descrizione.ToUpper(), modulo, tiporecord, "FN", progressivo, 8, "S");
                    // In the company branch the name comes from the counterpart's RagionprineVane.
                    // The municipality description and CodiceErario in fields 8 and 9 come from
                    // the lookup on ComuneLegale, formatted "000" as in field 6.
                    Componirigo(sw, cmpp.CodiceErario.ToString("000"), modulo, tiporecord, "FN", progressivo, 9, "D");
                    //10 Indirizzo
                    Componirigo(sw, anagraficaclifor.IndirizzoLegaleCompleto.ToUpper(), modulo, tiporecord, "FN", progressivo, 10, "S");
                }
                // The invoice date follows the NE rule: the registration date goes to field 12
                // when set, otherwise the document date goes to field 11, so exactly one of the
                // two is written.
                string datafatturakxA;
                if (!fn.DataRegistrazione.IsNullOrZero())
                {
                    datafatturakxA = "        " + fn.DataRegistrazione.Value.Day.ToString("00") + fn.DataRegistrazione.Value.Month.ToString("00") + fn.DataRegistrazione.Value.Year.ToString("0000");
                    Componirigo(sw, datafatturakxA, modulo, tiporecord, "FN", progressivo, 12, "D");
                }else
                {
                    datafatturakxA = "        " + fn.DataDocumento.Value.Day.ToString("00") + fn.DataDocumento.Value.Month.ToString("00") + fn.DataDocumento.Value.Year.ToString("0000");
                    Componirigo(sw, datafatturakxA, modulo, tiporecord, "FN", progressivo, 11, "D");
                }
                // The document number is written as stored here, without the uppercasing that NE
                // applies.
                Componirigo(sw, fn.NumeroDocumento, modulo, tiporecord, "FN", progressivo, 13, "S");
                //6 Leasing 
                Componirigo(sw, fn.NoleggioLeasing, modulo, tiporecord, "FN", progressivo, 14, "S");
                //7 Importo
                if (!fn.Importo.IsNullOrZero())
                    Componirigo(sw, ((int)fn.Importo).ToString("################"), modulo, tiporecord, "FN", progressivo, 15, "D");
                //8 Iva
                if (!fn.Imposta.IsNullOrZero())
                    Componirigo(sw, ((int)fn.Imposta).ToString("################"), modulo, tiporecord, "FN", progressivo, 16, "D");
                //11 Codice fisso 1
                if (!fn.Importo.IsNullOrZero())
                {
                    // Amounts in fields 15 and 16 are truncated to int; field 17 carries the fixed
                    // 1 when Importo exceeds 999999.
                    if (fn.Importo > CodiceSpesometroSemplificato)
                        Componirigo(sw, "               1", modulo, tiporecord, "FN", progressivo, 17, "D");
                }
            }
        }

        /// <summary>
        /// Writes the SE rows with the same personal or company split as FN (fields 1 to 6 or 7 to
        /// 10). Then come an optional VAT number in field 11, the document and registration dates
        /// in fields 12 and 13, the invoice number in 14, amount 15, tax 16 and flag 17.
        /// </summary>
        private void CreaQuadroSE(StreamWriter sw, int modulo, string tiporecord)
        {
            decimal CodiceSpesometroSemplificato = 999999;
            //PARTE IX
            if (this.SpesometroCorrente.ListaQuadroSE.Where(x => x.NumeroModulo == modulo).Count() == 0) return;
            int progressivo = 0;
            foreach (Spesometrose se in this.SpesometroCorrente.ListaQuadroSE.Where(x => x.NumeroModulo == modulo).AsEnumerable())
            {
                progressivo++;
                CliforCorrente = this.ListaClientiFornitori.Where(x => x.Id == se.IdClifor).First();
                //Anagrafica clifor
                Anagrafica anagraficaclifor = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);
                // Starts as an empty Comuni so the variable is assigned before the branches; both
                // branches replace it with the FirstOrDefault result, and the null check before
                // field 11 inspects that result.
                Comuni cmpp = new Comuni();
                //1 PERSONA FISICA
                if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaclifor.TipoSoggetto))
                {
                    //Comune Clifor (residenza)
                    cmpp = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaclifor.ComuneLegale);
                    //1 Cognome
                    Componirigo(sw, anagraficaclifor.Cognome.ToUpper(), modulo, tiporecord, "SE", progressivo, 1, "S");
                    //2 Nome
                    Componirigo(sw, anagraficaclifor.Nome.ToUpper(), modulo, tiporecord, "SE", progressivo, 2, "S");
                    //3 Data nascita
                    if (!anagraficaclifor.DataNascita.IsNullOrZero())
                    {
                        string datanascitakx = "        " + anagraficaclifor.DataNascita.Value.Day.ToString("00") + anagraficaclifor.DataNascita.Value.Month.ToString("00") + anagraficaclifor.DataNascita.Value.Year.ToString("0000");
                        Componirigo(sw, datanascitakx, modulo, tiporecord, "SE", progressivo, 3, "D");
                    }
                    //4 Comune
                    Componirigo(sw, cmpp.Descrizione.ToUpper(), modulo, tiporecord, "SE", progressivo, 4, "S");
                    //5 Stato
                    if (anagraficaclifor.LuogoNascita.StartsWith("Z"))
                        Componirigo(sw, "EE", modulo, tiporecord, "SE", progressivo, 5, "S");
                    else
                        Componirigo(sw, cmpp.CodiceAuto.ToUpper(), modulo, tiporecord, "SE", progressivo, 5, "S");
                    // Fields 4 and 6 use the municipality found from ComuneLegale, while the EE
                    // choice for field 5 depends on whether LuogoNascita begins with Z.
                    Componirigo(sw, cmpp.CodiceErario.ToString("000"), modulo, tiporecord, "SE", progressivo, 6, "D");
                }
                else
                {
                    //7 Ragione
                    Componirigo(sw, CliforCorrente.RagionprineVane.ToUpper(), modulo, tiporecord, "SE", progressivo, 7, "S");
                    //8 Comune
                    cmpp = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaclifor.ComuneLegale);
                    // The company location comes from the legal municipality.
                    Componirigo(sw, cmpp.Descrizione.ToUpper(), modulo, tiporecord, "SE", progressivo, 8, "S");
                    Componirigo(sw, cmpp.CodiceErario.ToString("000"), modulo, tiporecord, "SE", progressivo, 9, "D");
                    // The full legal address goes to field 10, after the company municipality
                    // fields taken from the ComuneLegale lookup.
                    Componirigo(sw, anagraficaclifor.IndirizzoLegaleCompleto.ToUpper(), modulo, tiporecord, "SE", progressivo, 10, "S");
                }
                //11 P.IVA
                if (cmpp != null)
                    if (cmpp.CodiceErario == 37)
                        Componirigo(sw, CliforCorrente.PartitaIva, modulo, tiporecord, "SE", progressivo, 11, "S");
                //8 Data registrazione
                string datadocdefkx;
                // Field 11 above carries the VAT number only when the looked-up municipality has
                // CodiceErario 37; with any other code, or no match, it is absent. The two dates
                // are independent, as in NR: registration date to field 13, document date to field
                // 12.
                if (!se.DataRegistrazione.IsNullOrZero())
                {
                    datadocdefkx = "        " + se.DataRegistrazione.Value.Day.ToString("00") + se.DataRegistrazione.Value.Month.ToString("00") + se.DataRegistrazione.Value.Year.ToString("0000");
                    Componirigo(sw, datadocdefkx, modulo, tiporecord, "SE", progressivo, 13, "D");
                }
                //9 Data Fattura
                if (!se.DataDocumento.IsNullOrZero())
                {
                    datadocdefkx = "        " + se.DataDocumento.Value.Day.ToString("00") + se.DataDocumento.Value.Month.ToString("00") + se.DataDocumento.Value.Year.ToString("0000");
                    Componirigo(sw, datadocdefkx, modulo, tiporecord, "SE", progressivo, 12, "D");
                }
                //10 Numero Fattura
                Componirigo(sw, se.NumeroFattura, modulo, tiporecord, "SE", progressivo, 14, "S");
                //2 Importo
                if (!se.Importo.IsNullOrZero())
                    Componirigo(sw, ((int)se.Importo).ToString("################"), modulo, tiporecord, "SE", progressivo, 15, "D");
                // Tax goes to field 16, truncated like the amount in field 15 and skipped when
                // zero; the invoice number in field 14 was written without a guard.
                if (!se.Imposta.IsNullOrZero())
                    Componirigo(sw, ((int)se.Imposta).ToString("################"), modulo, tiporecord, "SE", progressivo, 16, "D");
                // Field 17 gets the fixed 1 when Importo exceeds 999999, as in the other four
                // sections.
                if (!se.Importo.IsNullOrZero())
                {
                    if (se.Importo > CodiceSpesometroSemplificato)
                        //7 Codice fisso 1
                        Componirigo(sw, "               1", modulo, tiporecord, "SE", progressivo, 17, "D");
                }
            }
        }
     }
}
