/*
 * Writes the ANAGRA fixed-width file, one record for each activity of the current company that
 * qualifies for the year held in Esercizio. PassaggioIvaAnagrafica opens a single writer and walks
 * ListaAttivita. For each activity still open in that year whose yearly entry has a
 * ModelloIvaAnnuale, it overlays fields onto a line of blanks. The data comes from
 * AziendaCorrente, the activity's yearly entry, the municipality list in RicercaComuneProvider and
 * the representative returned by provider.LeggiRappresentante. A switch on Esercizio picks the
 * column layout and record width: 1898 for 2015, 1897 for 2016 to 2021, 2009 for 2022, and 2017 or
 * 2018 for 2023 and 2024. Every record written also adds a line to the shared CalcoloPassaggio
 * text, and the writer is closed once, after the loop.
 */
using DichiarazioneRedditi.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using Libreria;
using System;
using System.ComponentModel;
using System.IO;
using System.Linq;
using Environment = System.Environment;
using Varie = GestioneAnagrafica.Varie;

namespace DichiarazioneRedditi.VVModel
{
    public partial class DichiarazioneRedditiVVM : INotifyPropertyChanged
    {

        #region DICHIARAZIONI

        /// <summary>
        /// Builds one fixed-width record per qualifying activity and writes it to ANAGRA in
        /// NomeDirectory. The output depends on Esercizio, AziendaCorrente, ListaAttivita,
        /// RicercaComuneProvider.ListaComuni and provider, all read and none changed here, except
        /// that CalcoloPassaggio grows by one line per record. A year outside 2015 to 2024 matches
        /// no case, so the file is created but left empty.
        /// </summary>
        private void PassaggioIvaAnagrafica()  
        {
            // The writer is opened before any activity is checked, so ANAGRA is created even when
            // no record follows. Because this StreamWriter constructor does not append, any
            // earlier ANAGRA in the folder is replaced. It is released only by the Close call
            // after the loop.
            StreamWriter writetext = new StreamWriter(NomeDirectory + "\\\\" + "ANAGRA");

            // Holds the record being built for the current activity. Each case resets it to a
            // fresh run of blanks before the first field is placed.
            string lineToWrite = string.Empty;

            // The company's entry for Esercizio, or null when the company has none. Only the 2015
            // layout reads it, for the tipoSocieta column.
            var datiAnnuali = AziendaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == Esercizio);


            // These working values are declared once, outside the loop, and shared by all
            // iterations. Each case assigns them again before writing them, so no value carries
            // over from the previous activity's record.
            string tipoDichiarazione = string.Empty;
            string tipoSocieta = string.Empty;

            string situazione = string.Empty;

            // Set from provider.LeggiRappresentante inside each case, once per record written, and
            // left null when that call finds no representative.
            Aziendecarichprinevani rappresentante = null;
            string tipoVersamento = string.Empty;    

            // Activities are visited in list order, and each one that passes both checks below
            // produces exactly one line, so the file's line order follows ListaAttivita.
            foreach (var attivita in ListaAttivita)
            {
                // An activity counts when it has no end date, or when its end date falls in or
                // after the year being filed. With Esercizio 2021, an activity that ended in June
                // 2020 is skipped, while one that ended in March 2021 is still written.
                if (FunzioniNumeriche.IsNullOrZero(attivita.DataFineAttivita) || attivita.DataFineAttivita.Value.Year >= Esercizio)
                {
                    // Looks up the activity's own entry for Esercizio. If there is no entry for
                    // that year, the check below skips the activity.
                    var attivitaAnnuale = attivita.ListaEsercizi.FirstOrDefault(x => x.Anno == Esercizio);
                    // A missing yearly entry, or one with an empty ModelloIvaAnnuale, produces no
                    // record. This keeps the later reads of ModelloIvaAnnuale, PeriodicitaIva and
                    // the other attivitaAnnuale fields from running on null.
                    if (attivitaAnnuale != null && !string.IsNullOrEmpty(attivitaAnnuale.ModelloIvaAnnuale))
                    {
                        // The year chooses the layout. The four branches place the same kinds of
                        // data but differ in column positions, record width and, for 2015, one
                        // extra column.
                        switch (Esercizio)
                        {
                            // The 2015 layout is 1898 columns wide and is the only one with the
                            // tipoSocieta column. Because of that column, most of its later fields
                            // sit one position to the right of where the 2016 layout puts them.
                            case 2015:

                                // Adds one line per record to the CalcoloPassaggio text, naming
                                // the activity by its Descrizione. The text is built across the
                                // whole loop, not reset per record.
                                CalcoloPassaggio = CalcoloPassaggio + "Anagrafica - attivita " + attivita.Descrizione + Environment.NewLine;

                                        // Starts from 1898 spaces. Every field is overlaid onto
                                        // this blank line, so any column that no branch fills
                                        // stays as spaces in the output.
                                        lineToWrite = string.Concat(Enumerable.Repeat(" ", 1898));

                                        
                                        // The two numbers in each InserimentoValore call are the
                                        // field width and its start column. Here the 16-character
                                        // codice fiscale starts at 4. Across the whole layout,
                                        // each start plus its width reaches or nears the next
                                        // start, as in 26 plus 11 giving 37 below.
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
                                        // A fixed "0" goes in column 21, whatever the data. Column
                                        // 20 and column 22 are left blank.
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "0", 1, 21);


                                        // Column 23 holds "1" by default and is switched to "0"
                                        // when Varie.PersonaFisica accepts the company's
                                        // TipoSoggetto.
                                        tipoDichiarazione = "1";

                                        if (Varie.PersonaFisica(AziendaCorrente.Anagrafica.TipoSoggetto)) tipoDichiarazione = "0";

                                                // The declaration type chosen just above goes in
                                                // column 23.
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, tipoDichiarazione, 1, 23);


                                               
                                        // The default "0" also covers any ModelloIvaAnnuale code
                                        // not listed below. An unknown code therefore produces the
                                        // same digit as "N", not a blank.
                                        situazione = "0";



                                        // Maps the activity's ModelloIvaAnnuale code to one digit:
                                        // N gives 0, T gives 1, and Q, U and E all give 2. Only
                                        // the first matching branch runs.
                                        if (attivitaAnnuale.ModelloIvaAnnuale == "N") situazione = "0";
                                        else if (attivitaAnnuale.ModelloIvaAnnuale == "T") situazione = "1";
                                        else if (attivitaAnnuale.ModelloIvaAnnuale == "Q") situazione = "2";
                                        else if (attivitaAnnuale.ModelloIvaAnnuale == "U") situazione = "2";
                                        else if (attivitaAnnuale.ModelloIvaAnnuale == "E") situazione = "2";

                                        // The situation digit goes in column 24.
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, situazione, 1, 24);


                                        
                                        // The 11-character partita IVA fills columns 26 to 36,
                                        // which ends just before the tipoSocieta column at 37.
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.PartitaIva, 11, 26);

                                        // "1" is both the default and the result for prefix 74. A
                                        // ModelloRedditi with any other unlisted prefix therefore
                                        // also yields "1".
                                        tipoSocieta = "1";

                                        // datiAnnuali comes from FirstOrDefault, so the company
                                        // must have an entry for Esercizio before a 2015 record
                                        // can be built. When swModello11Autonomo is true the code
                                        // is "0", and ModelloRedditi is not read at all.
                                        if (datiAnnuali.swModello11Autonomo == true) tipoSocieta = "0";
                                        else
                                        {
                                            // Only the first two characters of ModelloRedditi
                                            // decide the code: 74 gives 1, 75 gives 2 and 76 gives
                                            // 3. Substring(0, 2) needs at least two characters to
                                            // be present.
                                            if (attivitaAnnuale.ModelloRedditi.Substring(0, 2) == "74") tipoSocieta = "1";
                                            else if (attivitaAnnuale.ModelloRedditi.Substring(0, 2) == "75") tipoSocieta = "2";
                                            else if (attivitaAnnuale.ModelloRedditi.Substring(0, 2) == "76") tipoSocieta = "3";
                                        }
                                        // The company-type digit occupies column 37. This column
                                        // exists only in the 2015 layout.
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, tipoSocieta, 1, 37);


                                        // The company's end of activity is written only when a
                                        // date is set. Otherwise the eight columns from 41 stay
                                        // blank.
                                        if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.DataFineAttivita))
                                        {
                                            // Day and month are each padded to two digits, so the
                                            // 5th becomes "05".
                                            var giorno2 = AziendaCorrente.DataFineAttivita.Value.Day.ToString("00");
                                            var mese2 = AziendaCorrente.DataFineAttivita.Value.Month.ToString("00");

                                            // The pieces join as day, month and four-digit year,
                                            // eight characters in all. For example, 9 November
                                            // 2015 becomes "09112015".
                                            string giorno = giorno2 + mese2 + AziendaCorrente.DataFineAttivita.Value.Year.ToString("0000");
                                            // The eight-character date fills columns 41 to 48,
                                            // just before the e-mail field at 49.
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, giorno, 8, 41);
                                        }


                                        
                                        // Contact data: 50 characters of e-mail from column 49,
                                        // then 10-character phone and fax fields at 103 and 117.
                                        // Columns 99 to 102 and 113 to 116 stay blank.
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoEmail, 50, 49);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.NumeroTelefono1, 10, 103);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.NumeroFax, 10, 117);


                                        // PERSONA FISICA
                                        if (Varie.PersonaFisica(AziendaCorrente.Anagrafica.TipoSoggetto))
                                        {

                                            // The individual's block runs from column 127 to about
                                            // 295. It shares no columns with the company block
                                            // that starts at 296, so only one of the two is ever
                                            // filled in a record.
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Cognome, 24, 127);	//anag
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Nome, 20, 151);


                                            // The birth date uses the same day, month, year layout
                                            // as the end date. A person born on 3 January 1970
                                            // gets "03011970" in columns 171 to 178.
                                            if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.Anagrafica.DataNascita))
                                            {
                                                var giorno2 = AziendaCorrente.Anagrafica.DataNascita.Value.Day.ToString("00");
                                                var mese2 = AziendaCorrente.Anagrafica.DataNascita.Value.Month.ToString("00");
                                                string datanasc = giorno2 + mese2 + AziendaCorrente.Anagrafica.DataNascita.Value.Year.ToString("0000");
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, datanasc, 8, 171);
                                            }


                                            // Sex takes one column at 179, followed by the
                                            // four-character birthplace code at 180 and a
                                            // 40-character description from 184 to 223.
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Sesso, 1, 179);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.LuogoNascita, 4, 180);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneLuogoNascita, 40, 184);


                                            // Finds the municipality whose CodiceCatastale matches
                                            // the birthplace code. Only when one is found are its
                                            // two-character CodiceAuto written at 224; otherwise
                                            // those columns stay blank.
                                            var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.LuogoNascita);
                                            if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 224);

                                            // The legal seat is written only when ComuneLegale
                                            // holds a code. An individual without one leaves
                                            // columns 227 to 295 blank.
                                            if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneLegale))
                                            {
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneLegale, 4, 227);	//codice catastale
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneLegale, 28, 231);

                                                // The comune variable from the birthplace lookup is
                                                // reused here. Its previous value plays no part,
                                                // because it is overwritten before it is tested.
                                                comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneLegale);
                                                if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 259);
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoLegaleCompleto, 30, 261);
                                                // CapLegale is passed as it is, five columns from
                                                // 291. It does not get the zero-padded formatting
                                                // that the domicile postcode receives.
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapLegale, 5, 291);
                                            }

                                        }
                                        else
                                        {
                                            // PERSONA GIURIDICA
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.RagionprineVane, 60, 296);
                                            // Natura giuridica is written as two digits, so 7
                                            // becomes "07", in columns 356 and 357. A null or zero
                                            // value leaves both blank.
                                            if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.NaturaGiuridica)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.NaturaGiuridica.Value.ToString("00"), 2, 356);

                                            // The company's legal seat uses its own columns, from
                                            // 359 to about 427, distinct from the individual's
                                            // legal seat columns.
                                            if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneLegale))
                                            {
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneLegale, 4, 359);	//codice catastale
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneLegale, 28, 363);

                                                var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneLegale);
                                                if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 391);
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoLegaleCompleto, 30, 393);
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapLegale, 5, 423);
                                            }

                                            // The domicile block exists only for companies. Bridator
                                            // postcode is written as five digits, so 1234 becomes
                                            // "01234". A null or zero postcode is left blank.
                                            if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneDomicilio))
                                            {
                                                // Domicile municipality code and description occupy
                                                // columns 429 to 460.
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneDomicilio, 4, 429);
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneDomicilio, 28, 433);

                                                // As with the other lookups, CodiceAuto is written
                                                // at 461 only when the domicile code matches an
                                                // entry in ListaComuni.
                                                var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneDomicilio);
                                                if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 461);
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoDomicilio, 30, 463);
                                                if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.Anagrafica.CapDomicilio)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapDomicilio.Value.ToString("00000"), 5, 493);
                                            }
                                        }


                                        // The representative is fetched again for every record,
                                        // not once for the file. Each activity line therefore
                                        // reflects whatever LeggiRappresentante returns at that
                                        // moment.
                                        rappresentante = provider.LeggiRappresentante();
                                        if (rappresentante != null)
                                        {
                                            // When a representative exists, their codice fiscale
                                            // takes columns 547 to 562. This applies to both
                                            // individuals and companies.
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.CodiceFiscale, 16, 547);
                                            // Carica is formatted as two digits, so 3 becomes
                                            // "03", in columns 563 and 564.
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.Carica.ToString("00"), 2, 563);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Cognome, 24, 565);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Nome, 20, 589);

                                            // The representative's birth date goes in columns 609
                                            // to 616 in the usual day, month, year form, and only
                                            // when it is set.
                                            if (!FunzioniNumeriche.IsNullOrZero(rappresentante.AnagraficaRappresentante.DataNascita))
                                            {
                                                var giorno2 = rappresentante.AnagraficaRappresentante.DataNascita.Value.Day.ToString("00");
                                                var mese2 = rappresentante.AnagraficaRappresentante.DataNascita.Value.Month.ToString("00");
                                                string datanasc = giorno2 + mese2 + rappresentante.AnagraficaRappresentante.DataNascita.Value.Year.ToString("0000");
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, datanasc, 8, 609);
                                            }


                                            // Sex, birthplace code and birthplace description for
                                            // the representative run from column 617 to 661.
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Sesso, 1, 617);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.LuogoNascita, 4, 618);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.DescrizioneLuogoNascita, 40, 622);

                                            // A matching birthplace municipality adds its
                                            // CodiceAuto at 662. With no match, those two columns
                                            // stay blank.
                                            var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == rappresentante.AnagraficaRappresentante.LuogoNascita);
                                            if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 662);
                                        }


                                        // A fixed "X" goes in column 1895, near the end of the
                                        // record.
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "X", 1, 1895);


                                        // The reset is needed because tipoVersamento lives outside
                                        // the loop. Without it, a PeriodicitaIva matching none of
                                        // the checks below would inherit the previous activity's
                                        // code instead of leaving column 1896 blank.
                                        tipoVersamento = string.Empty;
                                        // PeriodicitaIva M gives 0. T gives 1 or 2 depending on
                                        // VersamentoIVTrimestre, where a null value counts as
                                        // false through GetValueOrDefault. A gives 4. The checks
                                        // exclude one another, so at most one assignment wins.
                                        if (attivitaAnnuale.PeriodicitaIva == "M") tipoVersamento = "0";
                                        if (attivitaAnnuale.PeriodicitaIva == "T" && !attivitaAnnuale.VersamentoIVTrimestre.GetValueOrDefault()) tipoVersamento = "1";
                                        if (attivitaAnnuale.PeriodicitaIva == "T" && attivitaAnnuale.VersamentoIVTrimestre.GetValueOrDefault()) tipoVersamento = "2";
                                        if (attivitaAnnuale.PeriodicitaIva == "A") tipoVersamento = "4";

                                        // The payment-type digit goes in column 1896, or a blank
                                        // when no rule matched.
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, tipoVersamento, 1, 1896);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "X", 1, 1897);
                                        // TipoInvioTelematico is written as text in column 1898,
                                        // the last column of this layout, only when it is neither
                                        // null nor zero. For example, a value of 2 writes "2".
                                        if (!FunzioniNumeriche.IsNullOrZero(attivitaAnnuale.TipoInvioTelematico)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, attivitaAnnuale.TipoInvioTelematico.ToString(), 1, 1898);


                                    // PadRight is given the same 1898 width the blank line started
                                    // with, so every 2015 line in the file is written at that one
                                    // width.
                                    writetext.WriteLine(FunzioniStringhe.PadRight(lineToWrite, 1898));
                                                 
                                // Ends the 2015 case. The loop then moves on to the next activity.
                                break;

                            // Years 2016 through 2021 share one 1897-column layout. It lacks the
                            // company-type column, so from the end date onward every field sits
                            // one column to the left of its 2015 position.
                            case 2016:
                            case 2017:
                            case 2018:
                            case 2019:
                            case 2020:
                            case 2021:

                                // Logs the activity to CalcoloPassaggio exactly as the other
                                // layouts do, before its record is built.
                                CalcoloPassaggio = CalcoloPassaggio + "Anagrafica - attivita " + attivita.Descrizione + Environment.NewLine;

                                //           2016, 17,18,19, 20, 21 FORMATO CD13
                                lineToWrite = string.Concat(Enumerable.Repeat(" ", 1897));

                                
                                // The leading fields keep their 2015 positions: codice fiscale at
                                // 4, the fixed "0" at 21, declaration type at 23, situation at 24
                                // and partita IVA at 26.
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "0", 1, 21);


                                // Same rule as 2015: "0" for a natural person as judged by
                                // Varie.PersonaFisica, "1" otherwise.
                                tipoDichiarazione = "1";

                                if (Varie.PersonaFisica(AziendaCorrente.Anagrafica.TipoSoggetto)) tipoDichiarazione = "0";

                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, tipoDichiarazione, 1, 23);


                                        // Unlisted ModelloIvaAnnuale codes again fall back to "0".
                                        situazione = "0";


                                        if (attivitaAnnuale.ModelloIvaAnnuale == "N") situazione = "0";
                                        else if (attivitaAnnuale.ModelloIvaAnnuale == "T") situazione = "1";
                                        else if (attivitaAnnuale.ModelloIvaAnnuale == "Q") situazione = "2";
                                        else if (attivitaAnnuale.ModelloIvaAnnuale == "U") situazione = "2";
                                        else if (attivitaAnnuale.ModelloIvaAnnuale == "E") situazione = "2";

                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, situazione, 1, 24);


                                        // After the partita IVA, which ends at 36, this layout has
                                        // no company-type digit, so columns 37 to 39 stay blank.
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.PartitaIva, 11, 26);



                                        // The end date moves to columns 40 to 47, one column left
                                        // of its 2015 position.
                                        if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.DataFineAttivita))
                                        {
                                            var giorno2 = AziendaCorrente.DataFineAttivita.Value.Day.ToString("00");
                                            var mese2 = AziendaCorrente.DataFineAttivita.Value.Month.ToString("00");

                                            string giorno = giorno2 + mese2 + AziendaCorrente.DataFineAttivita.Value.Year.ToString("0000");
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, giorno, 8, 40);
                                        }


                                        // Contact columns shift left by one: e-mail from 48, phone
                                        // at 102, fax at 116 ending at 125.
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoEmail, 50, 48);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.NumeroTelefono1, 10, 102);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.NumeroFax, 10, 116);


                                        // The individual's block starts at 126 instead of 127.
                                        // Each field keeps its 2015 width, so every offset is one
                                        // less.
                                        if (Varie.PersonaFisica(AziendaCorrente.Anagrafica.TipoSoggetto))
                                        {

                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Cognome, 24, 126);	//anag
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Nome, 20, 150);


                                            // Birth date in day, month, year form goes in columns
                                            // 170 to 177 when set.
                                            if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.Anagrafica.DataNascita))
                                            {
                                                var giorno2 = AziendaCorrente.Anagrafica.DataNascita.Value.Day.ToString("00");
                                                var mese2 = AziendaCorrente.Anagrafica.DataNascita.Value.Month.ToString("00");
                                                string datanasc = giorno2 + mese2 + AziendaCorrente.Anagrafica.DataNascita.Value.Year.ToString("0000");
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, datanasc, 8, 170);
                                            }


                                            // Sex at 178, then the birthplace code at 179 and a
                                            // 40-character description from 183.
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Sesso, 1, 178);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.LuogoNascita, 4, 179);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneLuogoNascita, 40, 183);


                                            // Same municipality lookup as before, with the
                                            // CodiceAuto landing at 223 in this layout.
                                            var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.LuogoNascita);
                                            if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 223);

                                            // The individual's legal seat, when present, fills
                                            // columns 226 to 294.
                                            if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneLegale))
                                            {
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneLegale, 4, 226);	//codice catastale
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneLegale, 28, 230);

                                                comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneLegale);
                                                if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 258);
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoLegaleCompleto, 30, 260);
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapLegale, 5, 290);
                                            }

                                        }
                                        else
                                        {
                                            // PERSONA GIURIDICA
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.RagionprineVane, 60, 295);
                                            // Company name from 295 and two-digit natura giuridica
                                            // at 355, each one column left of 2015.
                                            if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.NaturaGiuridica)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.NaturaGiuridica.Value.ToString("00"), 2, 355);

                                            // The company legal seat block starts at 358.
                                            if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneLegale))
                                            {
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneLegale, 4, 358);	//codice catastale
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneLegale, 28, 362);

                                                var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneLegale);
                                                if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 390);
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoLegaleCompleto, 30, 392);
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapLegale, 5, 422);
                                            }

                                            // Domicile data, only for companies and only when
                                            // ComuneDomicilio is set. The code and description
                                            // take 428 to 459, CodiceAuto 460, the address 462 and
                                            // the postcode 492.
                                            if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneDomicilio))
                                            {
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneDomicilio, 4, 428);
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneDomicilio, 28, 432);

                                                var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneDomicilio);
                                                if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 460);
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoDomicilio, 30, 462);
                                                // The domicile postcode is zero-padded to five
                                                // digits here as well and skipped when null or zero.
                                                if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.Anagrafica.CapDomicilio)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapDomicilio.Value.ToString("00000"), 5, 492);
                                            }
                                        }


                                        // The representative is read again for this record, as in
                                        // every layout.
                                        rappresentante = provider.LeggiRappresentante();
                                        if (rappresentante != null)
                                        {
                                            // The representative's fields start at 546, each one
                                            // column left of 2015: codice fiscale 546, role 562,
                                            // surname 564, name 588.
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.CodiceFiscale, 16, 546);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.Carica.ToString("00"), 2, 562);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Cognome, 24, 564);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Nome, 20, 588);

                                            // The representative's birth date goes in columns 608
                                            // to 615 when it is set.
                                            if (!FunzioniNumeriche.IsNullOrZero(rappresentante.AnagraficaRappresentante.DataNascita))
                                            {
                                                var giorno2 = rappresentante.AnagraficaRappresentante.DataNascita.Value.Day.ToString("00");
                                                var mese2 = rappresentante.AnagraficaRappresentante.DataNascita.Value.Month.ToString("00");
                                                string datanasc = giorno2 + mese2 + rappresentante.AnagraficaRappresentante.DataNascita.Value.Year.ToString("0000");
                                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, datanasc, 8, 608);
                                            }


                                            // Sex at 616, birthplace code at 617, description from
                                            // 621, and CodiceAuto at 661 on a match.
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Sesso, 1, 616);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.LuogoNascita, 4, 617);
                                            lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.DescrizioneLuogoNascita, 40, 621);

                                            var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == rappresentante.AnagraficaRappresentante.LuogoNascita);
                                            if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 661);

                                        }


                                        // The trailing flags move to 1894 through 1897: "X",
                                        // payment type, "X", then the telematic send type.
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "X", 1, 1894);
                                        // Reset for the same reason as in 2015: without it, an
                                        // unmatched periodicity would carry over the previous
                                        // activity's digit.
                                        tipoVersamento = string.Empty;
                                        // Same periodicity mapping as 2015: M gives 0, T gives 1
                                        // or 2 by VersamentoIVTrimestre, A gives 4.
                                        if (attivitaAnnuale.PeriodicitaIva == "M") tipoVersamento = "0";
                                        if (attivitaAnnuale.PeriodicitaIva == "T" && !attivitaAnnuale.VersamentoIVTrimestre.GetValueOrDefault()) tipoVersamento = "1";
                                        if (attivitaAnnuale.PeriodicitaIva == "T" && attivitaAnnuale.VersamentoIVTrimestre.GetValueOrDefault()) tipoVersamento = "2";
                                        if (attivitaAnnuale.PeriodicitaIva == "A") tipoVersamento = "4";

                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, tipoVersamento, 1, 1895);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "X", 1, 1896);
                                        // The send type lands in column 1897, the last of this
                                        // layout.
                                        if (!FunzioniNumeriche.IsNullOrZero(attivitaAnnuale.TipoInvioTelematico)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, attivitaAnnuale.TipoInvioTelematico.ToString(), 1, 1897);


                                // Padding width 1897 matches the blank line built for this case.
                                writetext.WriteLine(FunzioniStringhe.PadRight(lineToWrite, 1897));
                                break;

                            // The 2022 layout keeps the 2016 positions for most fields, but widens
                            // the record to 2009 and moves phone and fax past the old end of the
                            // record.
                            case 2022:

                                // Each 2022 record is logged to CalcoloPassaggio before it is
                                // built.
                                CalcoloPassaggio = CalcoloPassaggio + "Anagrafica - attivita " + attivita.Descrizione + Environment.NewLine;

                                //           2022 FORMATO CD13


                                lineToWrite = string.Concat(Enumerable.Repeat(" ", 2009));

                                
                                // Codice fiscale, the fixed "0", declaration type, situation and
                                // partita IVA use the same columns as in all other layouts.
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "0", 1, 21);


                                // The natural-person test on TipoSoggetto again picks "0", with
                                // "1" for everyone else.
                                tipoDichiarazione = "1";

                                        if (Varie.PersonaFisica(AziendaCorrente.Anagrafica.TipoSoggetto)) tipoDichiarazione = "0";

                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, tipoDichiarazione, 1, 23);


                                // Any ModelloIvaAnnuale outside N, T, Q, U and E still yields "0".
                                situazione = "0";



                                if (attivitaAnnuale.ModelloIvaAnnuale == "N") situazione = "0";
                                else if (attivitaAnnuale.ModelloIvaAnnuale == "T") situazione = "1";
                                else if (attivitaAnnuale.ModelloIvaAnnuale == "Q") situazione = "2";
                                else if (attivitaAnnuale.ModelloIvaAnnuale == "U") situazione = "2";
                                else if (attivitaAnnuale.ModelloIvaAnnuale == "E") situazione = "2";


                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, situazione, 1, 24);


                                // Partita IVA at 26. As in 2016, no company-type column follows.
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.PartitaIva, 11, 26);



                                // The end date stays at columns 40 to 47, as in 2016.
                                if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.DataFineAttivita))
                                {
                                    var giorno2 = AziendaCorrente.DataFineAttivita.Value.Day.ToString("00");
                                    var mese2 = AziendaCorrente.DataFineAttivita.Value.Month.ToString("00");

                                    string giorno = giorno2 + mese2 + AziendaCorrente.DataFineAttivita.Value.Year.ToString("0000");
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, giorno, 8, 40);
                                }


                                // E-mail keeps columns 48 to 97.
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoEmail, 50, 48);
                                // The phone moves to 1898 and the fax to 1912, so columns 102 to
                                // 125 that held them in 2016 are left blank in this layout.
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.NumeroTelefono1, 10, 1898);
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.NumeroFax, 10, 1912);


                                // From here on, the individual, company and representative columns
                                // are identical to 2016.
                                if (Varie.PersonaFisica(AziendaCorrente.Anagrafica.TipoSoggetto))
                                {

                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Cognome, 24, 126);	//anag
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Nome, 20, 150);


                                    // The individual's birth date, eight characters at 170,
                                    // written only when set.
                                    if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.Anagrafica.DataNascita))
                                    {
                                        var giorno2 = AziendaCorrente.Anagrafica.DataNascita.Value.Day.ToString("00");
                                        var mese2 = AziendaCorrente.Anagrafica.DataNascita.Value.Month.ToString("00");
                                        string datanasc = giorno2 + mese2 + AziendaCorrente.Anagrafica.DataNascita.Value.Year.ToString("0000");
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, datanasc, 8, 170);
                                    }


                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Sesso, 1, 178);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.LuogoNascita, 4, 179);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneLuogoNascita, 40, 183);


                                    // CodiceAuto for the birthplace goes at 223 only when the
                                    // lookup succeeds.
                                    var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.LuogoNascita);
                                    if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 223);

                                    // The individual's legal seat is filled from 226 only when
                                    // ComuneLegale is set.
                                    if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneLegale))
                                    {
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneLegale, 4, 226);	//codice catastale
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneLegale, 28, 230);

                                        comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneLegale);
                                        if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 258);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoLegaleCompleto, 30, 260);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapLegale, 5, 290);
                                    }

                                }
                                else
                                {
                                    // PERSONA GIURIDICA
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.RagionprineVane, 60, 295);
                                    // Two-digit natura giuridica at 355 when it is non-zero.
                                    if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.NaturaGiuridica)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.NaturaGiuridica.Value.ToString("00"), 2, 355);

                                    if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneLegale))
                                    {
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneLegale, 4, 358);	//codice catastale
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneLegale, 28, 362);

                                        var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneLegale);
                                        if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 390);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoLegaleCompleto, 30, 392);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapLegale, 5, 422);
                                    }

                                    // The company's domicile fields use columns 428 to 496,
                                    // written only when ComuneDomicilio has a value.
                                    if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneDomicilio))
                                    {
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneDomicilio, 4, 428);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneDomicilio, 28, 432);

                                        var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneDomicilio);
                                        if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 460);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoDomicilio, 30, 462);
                                        if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.Anagrafica.CapDomicilio)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapDomicilio.Value.ToString("00000"), 5, 492);
                                    }
                                }


                                // The representative is read once more for this record.
                                rappresentante = provider.LeggiRappresentante();
                                if (rappresentante != null)
                                {
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.CodiceFiscale, 16, 546);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.Carica.ToString("00"), 2, 562);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Cognome, 24, 564);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Nome, 20, 588);

                                    // The representative's birth date at 608, day, month, year
                                    // form.
                                    if (!FunzioniNumeriche.IsNullOrZero(rappresentante.AnagraficaRappresentante.DataNascita))
                                    {
                                        var giorno2 = rappresentante.AnagraficaRappresentante.DataNascita.Value.Day.ToString("00");
                                        var mese2 = rappresentante.AnagraficaRappresentante.DataNascita.Value.Month.ToString("00");
                                        string datanasc = giorno2 + mese2 + rappresentante.AnagraficaRappresentante.DataNascita.Value.Year.ToString("0000");
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, datanasc, 8, 608);
                                    }


                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Sesso, 1, 616);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.LuogoNascita, 4, 617);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.DescrizioneLuogoNascita, 40, 621);

                                    // The representative's birthplace CodiceAuto goes at 661 on a
                                    // match.
                                    var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == rappresentante.AnagraficaRappresentante.LuogoNascita);
                                    if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 661);

                                }


                                // The trailing flags keep the 2016 columns 1894 to 1897, even
                                // though the record now runs on to 2009.
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "X", 1, 1894);
                                // The shared payment-type value is cleared first so an unmatched
                                // periodicity leaves column 1895 blank.
                                tipoVersamento = string.Empty;
                                if (attivitaAnnuale.PeriodicitaIva == "M") tipoVersamento = "0";
                                if (attivitaAnnuale.PeriodicitaIva == "T" && !attivitaAnnuale.VersamentoIVTrimestre.GetValueOrDefault()) tipoVersamento = "1";
                                if (attivitaAnnuale.PeriodicitaIva == "T" && attivitaAnnuale.VersamentoIVTrimestre.GetValueOrDefault()) tipoVersamento = "2";
                                if (attivitaAnnuale.PeriodicitaIva == "A") tipoVersamento = "4";

                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, tipoVersamento, 1, 1895);
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "X", 1, 1896);
                                // The send type is written at 1897 when it is neither null nor
                                // zero.
                                if (!FunzioniNumeriche.IsNullOrZero(attivitaAnnuale.TipoInvioTelematico)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, attivitaAnnuale.TipoInvioTelematico.ToString(), 1, 1897);


                                // Padding to 2009 matches the blank line for 2022. Columns after
                                // 1921 that no field fills remain spaces.
                                writetext.WriteLine(FunzioniStringhe.PadRight(lineToWrite, 2009));
                                break;

                            // 2023 and 2024 share the 2022 column positions. Only the record width
                            // differs between them.
                            case 2023:
                            case 2024:

                                // Each 2023 or 2024 record is logged to CalcoloPassaggio the same
                                // way.
                                CalcoloPassaggio = CalcoloPassaggio + "Anagrafica - attivita " + attivita.Descrizione + Environment.NewLine;

                                //           2023, 2024    FORMATO CD13

                                int lunghezzaRecord = Esercizio == 2023 ? 2017 : 2018;


                                // lunghezzaRecord is 2017 for 2023 and 2018 for 2024. This one
                                // value sets both the blank starting line here and the padding
                                // width before writing, so the two always agree.
                                lineToWrite = string.Concat(Enumerable.Repeat(" ", lunghezzaRecord));

                                
                                // The leading identification fields keep the same columns as every
                                // other layout.
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "0", 1, 21);


                                // Natural persons get "0", everyone else "1".
                                tipoDichiarazione = "1";

                                        if (Varie.PersonaFisica(AziendaCorrente.Anagrafica.TipoSoggetto)) tipoDichiarazione = "0";

                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, tipoDichiarazione, 1, 23);


                                // Unlisted ModelloIvaAnnuale codes fall back to "0", as before.
                                situazione = "0";



                                if (attivitaAnnuale.ModelloIvaAnnuale == "N") situazione = "0";
                                else if (attivitaAnnuale.ModelloIvaAnnuale == "T") situazione = "1";
                                else if (attivitaAnnuale.ModelloIvaAnnuale == "Q") situazione = "2";
                                else if (attivitaAnnuale.ModelloIvaAnnuale == "U") situazione = "2";
                                else if (attivitaAnnuale.ModelloIvaAnnuale == "E") situazione = "2";


                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, situazione, 1, 24);


                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.PartitaIva, 11, 26);



                                // The company's end date, when set, goes in columns 40 to 47.
                                if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.DataFineAttivita))
                                {
                                    var giorno2 = AziendaCorrente.DataFineAttivita.Value.Day.ToString("00");
                                    var mese2 = AziendaCorrente.DataFineAttivita.Value.Month.ToString("00");

                                    string giorno = giorno2 + mese2 + AziendaCorrente.DataFineAttivita.Value.Year.ToString("0000");
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, giorno, 8, 40);
                                }


                                // The e-mail stays at 48. The phone and fax follow the 2022
                                // positions at 1898 and 1912.
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoEmail, 50, 48);
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.NumeroTelefono1, 10, 1898);
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.NumeroFax, 10, 1912);


                                // The individual's block matches 2022 and 2016: surname 126, name
                                // 150, birth date 170.
                                if (Varie.PersonaFisica(AziendaCorrente.Anagrafica.TipoSoggetto))
                                {

                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Cognome, 24, 126);	//anag
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Nome, 20, 150);


                                    if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.Anagrafica.DataNascita))
                                    {
                                        var giorno2 = AziendaCorrente.Anagrafica.DataNascita.Value.Day.ToString("00");
                                        var mese2 = AziendaCorrente.Anagrafica.DataNascita.Value.Month.ToString("00");
                                        string datanasc = giorno2 + mese2 + AziendaCorrente.Anagrafica.DataNascita.Value.Year.ToString("0000");
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, datanasc, 8, 170);
                                    }


                                    // Sex, birthplace code and birthplace description at 178, 179
                                    // and 183.
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.Sesso, 1, 178);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.LuogoNascita, 4, 179);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneLuogoNascita, 40, 183);


                                    var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.LuogoNascita);
                                    if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 223);

                                    // The legal seat block for an individual is filled only when
                                    // ComuneLegale is set.
                                    if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneLegale))
                                    {
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneLegale, 4, 226);	//codice catastale
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneLegale, 28, 230);

                                        comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneLegale);
                                        if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 258);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoLegaleCompleto, 30, 260);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapLegale, 5, 290);
                                    }

                                }
                                else
                                {
                                    // PERSONA GIURIDICA
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.RagionprineVane, 60, 295);
                                    // The company block starts at 295 with the name, then the
                                    // two-digit natura giuridica at 355.
                                    if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.NaturaGiuridica)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.NaturaGiuridica.Value.ToString("00"), 2, 355);

                                    if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneLegale))
                                    {
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneLegale, 4, 358);	//codice catastale
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneLegale, 28, 362);

                                        var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneLegale);
                                        if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 390);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoLegaleCompleto, 30, 392);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapLegale, 5, 422);
                                    }

                                    // Domicile data, only for companies with a ComuneDomicilio.
                                    // The postcode is padded to five digits at 492.
                                    if (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.ComuneDomicilio))
                                    {
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.ComuneDomicilio, 4, 428);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.DescrizioneComuneDomicilio, 28, 432);

                                        var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == AziendaCorrente.Anagrafica.ComuneDomicilio);
                                        if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 460);
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.IndirizzoDomicilio, 30, 462);
                                        if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.Anagrafica.CapDomicilio)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, AziendaCorrente.Anagrafica.CapDomicilio.Value.ToString("00000"), 5, 492);
                                    }
                                }


                                // The representative fields for 2023 and 2024 occupy the same
                                // columns, 546 to 662, as in 2016 and 2022.
                                rappresentante = provider.LeggiRappresentante();
                                if (rappresentante != null)
                                {
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.CodiceFiscale, 16, 546);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.Carica.ToString("00"), 2, 562);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Cognome, 24, 564);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Nome, 20, 588);

                                    // The representative's birth date is written at 608 only when
                                    // present.
                                    if (!FunzioniNumeriche.IsNullOrZero(rappresentante.AnagraficaRappresentante.DataNascita))
                                    {
                                        var giorno2 = rappresentante.AnagraficaRappresentante.DataNascita.Value.Day.ToString("00");
                                        var mese2 = rappresentante.AnagraficaRappresentante.DataNascita.Value.Month.ToString("00");
                                        string datanasc = giorno2 + mese2 + rappresentante.AnagraficaRappresentante.DataNascita.Value.Year.ToString("0000");
                                        lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, datanasc, 8, 608);
                                    }


                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.Sesso, 1, 616);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.LuogoNascita, 4, 617);
                                    lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, rappresentante.AnagraficaRappresentante.DescrizioneLuogoNascita, 40, 621);

                                    var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == rappresentante.AnagraficaRappresentante.LuogoNascita);
                                    if (comune != null) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, comune.CodiceAuto, 2, 661);

                                }


                                // The trailing flags keep columns 1894 to 1897 in both widths.
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "X", 1, 1894);
                                // Clearing the shared value keeps a previous activity's payment
                                // code out of this record.
                                tipoVersamento = string.Empty;
                                if (attivitaAnnuale.PeriodicitaIva == "M") tipoVersamento = "0";
                                if (attivitaAnnuale.PeriodicitaIva == "T" && !attivitaAnnuale.VersamentoIVTrimestre.GetValueOrDefault()) tipoVersamento = "1";
                                if (attivitaAnnuale.PeriodicitaIva == "T" && attivitaAnnuale.VersamentoIVTrimestre.GetValueOrDefault()) tipoVersamento = "2";
                                if (attivitaAnnuale.PeriodicitaIva == "A") tipoVersamento = "4";

                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, tipoVersamento, 1, 1895);
                                lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, "X", 1, 1896);
                                // The send type is written at 1897 only for a non-zero value.
                                if (!FunzioniNumeriche.IsNullOrZero(attivitaAnnuale.TipoInvioTelematico)) lineToWrite = FunzioniStringhe.InserimentoValore(lineToWrite, attivitaAnnuale.TipoInvioTelematico.ToString(), 1, 1897);


                                    writetext.WriteLine(FunzioniStringhe.PadRight(lineToWrite, lunghezzaRecord));
                                break;

                        }
                    }
                }
            }
            // Closing the writer flushes every buffered record to ANAGRA. It runs once, after all
            // activities have been processed.
            writetext.Close();

        }
        #endregion


    }


}
