using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.IO;
using System.Collections.ObjectModel;
using System.Data;
using System.Text.Json;

using Libreria;
using Controlli;
using Presenze.Model;
using System.Windows.Controls;
using System.Xml.Linq;
using System.Runtime.Intrinsics.X86;
using Microsoft.Win32;
using LibreriaPaghe;


namespace Presenze.VVModel
{
    public partial class PresenzeVVM : ZENRELORModel
    {
        // Importa Presenze 
        public void ImportaPresenzeAltriThread()
        {
            // Every branch except "COM" opens bridator file through this dialog. "S" and "DATEV"
            // replace it with a fresh dialog first, and "A" shows it without setting the extension
            // or the filter.
            OpenFileDialog dlg = new OpenFileDialog();
            string messaggiorighe = string.Empty;
            ErroriAcquisizione = string.Empty;
            // The import code selects the file layout. An unknown code matches no case, and the
            // method goes straight to the final "Fine importazione!" message without importing
            // anything.
            switch (TipoImportCorrente.Codice)
            {
                case "G": // Gamma 
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    if (!(File.Exists(dlg.FileName))) return;

                    // Employees are reloaded for the current company and month before each parse.
                    // Only those with a non-zero IdentificativoPresenze can be matched to file
                    // rows.
                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);

                    try
                    {
                        // The first line is read once, on bridator own, to check the header fields
                        // before any row is processed. The whole file is then read again from the
                        // start, so the first line is also imported as a data row.
                        int id = 0;
                        int identificativo;
                        int giorno;
                        int anno = 0;
                        int mese = 0;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            messaggiorighe = sr.ReadLine();
                            // Layout of the first line: characters 0-3 are the year, 4-5 the
                            // month, and 6-10 the company code. A first line shorter than 11
                            // characters throws, and the catch below reports the error.
                            id = Convert.ToInt32(messaggiorighe.Substring(6, 5));
                            anno = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                            mese = Convert.ToInt32(messaggiorighe.Substring(4, 2));
                        }

                        // A company code of 3 in the file is treated as code 1 before the
                        // comparison, so a file carrying 3 is accepted for company 1.
                        if (id == 3) id = 1; // Conversione sp per 3 e 1 

                        // A company mismatch stops the whole method before anything is saved.
                        // Because this is a return and not a break, the final "Fine importazione!"
                        // message is not shown either.
                        if (id != AziendaCorrente.Codice)
                        {
                            MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                            return;

                        }

                        // Only the year and month of the first line are checked. Later rows that
                        // carry another month are still imported with their own dates.
                        if (anno != AnnoCorrente || mese != MeseCorrente)
                        {
                            MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        // This query is deferred, so it is re-evaluated against ListaDipendenti on
                        // every FirstOrDefault call inside the loop.
                        var dipendenticonidentificativo = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        ObservableCollection<PresenzeImport> presenze = new ObservableCollection<PresenzeImport>();
                        decimal valore = 0M;
                        string tipocolonna = string.Empty;
                        // The record variable lives across rows. A code row adds to whatever
                        // record was created or kept from an earlier row, not necessarily the one
                        // for this employee and day.
                        PresenzeImport record = new PresenzeImport();
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            while (sr.Peek() >= 0)
                            {
                                messaggiorighe = sr.ReadLine();
                                RigaStato = messaggiorighe;
                                // Row layout: characters 11-15 are the employee id, 16-18 the
                                // marker checked for "NOT"/"DIU", 19-21 the column code, 25-28 the
                                // value in hundredths, and 37-38 the day.
                                id = Convert.ToInt32(messaggiorighe.Substring(6, 5));
                                identificativo = Convert.ToInt32(messaggiorighe.Substring(11, 5));
                                var dipendente = dipendenticonidentificativo.FirstOrDefault(z => z.IdentificativoPresenze == identificativo);
                                // An unknown employee id is logged and the row is skipped. The
                                // import carries on, and the collected errors are not shown by a
                                // message box in this branch.
                                if (dipendente == null)
                                {
                                    ErroriAcquisizione = ErroriAcquisizione + "Manca identificativo presenze " + identificativo.ToString() + Environment.NewLine;
                                    continue;
                                }
                                anno = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                                mese = Convert.ToInt32(messaggiorighe.Substring(4, 2));
                                giorno = Convert.ToInt32(messaggiorighe.Substring(37, 2));
                                // The value is stored in hundredths, so "0750" becomes 7.50. When
                                // the field is blank, valore keeps the amount from the previous
                                // row instead of resetting to zero.
                                if (!string.IsNullOrEmpty(messaggiorighe.Substring(25, 4).Trim())) valore = Convert.ToDecimal(messaggiorighe.Substring(25, 4)) / 100M;
                                // Rows with any zero key field are skipped entirely, but the value
                                // parsed from them has already been carried into valore.
                                if (id != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                                {
                                    // A "NOT" or "DIU" marker creates the day record with the
                                    // row's value as the worked value, once per employee and day.
                                    // A later duplicate row does not overwrite it.
                                    if (messaggiorighe.Substring(16, 3) == "NOT" || messaggiorighe.Substring(16, 3) == "DIU")
                                    {
                                        // The DateTime constructor throws for an impossible day
                                        // such as day 31 in a 30-day month. The catch then aborts
                                        // the whole import without saving anything.
                                        var recordaggiungi = presenze.FirstOrDefault(z => z.Dipendente.IdentificativoPresenze == identificativo && z.PresenzaDettaglio.Data == new DateTime(anno, mese, giorno));
                                        if (recordaggiungi == null)
                                        {
                                            record = new PresenzeImport();
                                            record.Dipendente = new Dipendenti();
                                            record.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            record.Dipendente.DataInizio = dipendente.DataInizio;
                                            record.Dipendente.DataFine = dipendente.DataFine;
                                            record.Dipendente.IdentificativoPresenze = identificativo;
                                            record.PresenzaDettaglio = new Model.Presenze();
                                            record.PresenzaDettaglio.IdRapportiLavoro = record.Dipendente.IdRapporto;
                                            record.PresenzaDettaglio.Data = new DateTime(anno, mese, giorno);
                                            record.PresenzaDettaglio.Valore = valore;
                                            record.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                            presenze.Add(record);
                                        }
                                    }
                                    tipocolonna = messaggiorighe.Substring(19, 3);
                                    // A "DIU" column code adds no attendance code. Any other
                                    // column code adds one code line to the record.
                                    if (tipocolonna != "DIU")
                                    {
                                        // When a record for this employee and day already exists,
                                        // record is not repointed to it. The code is added to the
                                        // record last assigned to the variable.
                                        var recordaggiungi = presenze.FirstOrDefault(z => z.Dipendente.IdentificativoPresenze == identificativo && z.PresenzaDettaglio.Data == new DateTime(anno, mese, giorno));
                                        if (recordaggiungi == null)
                                        {
                                            record = new PresenzeImport();
                                            record.Dipendente = new Dipendenti();
                                            record.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            record.Dipendente.DataInizio = dipendente.DataInizio;
                                            record.Dipendente.DataFine = dipendente.DataFine;
                                            record.Dipendente.IdentificativoPresenze = identificativo;
                                            record.PresenzaDettaglio = new Model.Presenze();
                                            record.PresenzaDettaglio.IdRapportiLavoro = record.Dipendente.IdRapporto;
                                            record.PresenzaDettaglio.Data = new DateTime(anno, mese, giorno);
                                            record.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                            presenze.Add(record);
                                        }
                                        // Leading zeros are stripped from the three-character
                                        // column code, so "007" becomes "7" and "012" becomes
                                        // "12". A code like "000" shrinks to "0".
                                        if (tipocolonna.Substring(0, 1) == "0") tipocolonna = tipocolonna.Substring(1, 2);
                                        if (tipocolonna.Substring(0, 1) == "0") tipocolonna = tipocolonna.Substring(1, 1);
                                        // VerificaPresenzaCodiceGama maps the clock column code to
                                        // an attendance code. Bridator result is stored as is, even
                                        // when no match is found.
                                        var codicepresenza = VerificaPresenzaCodiceGama(tipocolonna);
                                        PresenzeGestioneCodici codicepresenziperpresenza = new PresenzeGestioneCodici();
                                        codicepresenziperpresenza.CodicePresenza = codicepresenza;
                                        codicepresenziperpresenza.Valore = valore;
                                        record.PresenzeCodici.Add(codicepresenziperpresenza);
                                    }
                                }
                            }
                        }
                        // The save happens only after the whole file has parsed. An exception in
                        // any row means nothing from this file is written.
                        if (presenze.Count > 0) provider.AggiornaPresenzeImport(presenze);
                        MessageBox.Show("Acquisizione terminata", InfoGlobali.TitoloMessaggio);
                        RigaStato = string.Empty;
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;
                // Aliseo rows go to PresenzeCosti through AggiornaPresenze, not through
                // PresenzeImport. No employee, company or file-existence check is made here, and
                // no try/catch surrounds it.
                case "A": // Aliseo
                    ObservableCollection<PresenzeCosti> presenzeAliseo = new ObservableCollection<PresenzeCosti>();
                    if (dlg.ShowDialog() == false) return;
                    PresenzeCosti costoaliseo;
                    using (StreamReader sr = new StreamReader(dlg.FileName))
                    {
                        while (sr.Peek() >= 0)
                        {
                            messaggiorighe = sr.ReadLine();
                            costoaliseo = new PresenzeCosti();
                            // Row layout: characters 0-15 are the company tax code, 16-23 the
                            // badge, 24-27 the year, 28-29 the month, 30-31 the day, 32-36
                            // ordinary hours, 37-41 overtime, then ten 8-character slots starting
                            // at 42.
                            costoaliseo.CodiceFiscaleAzienda = messaggiorighe.Substring(0, 16);
                            // The badge is parsed as Int16, so a badge above 32767 throws an
                            // OverflowException.
                            costoaliseo.Badge = Convert.ToInt16(messaggiorighe.Substring(16, 8));
                            costoaliseo.Anno = Convert.ToInt16(messaggiorighe.Substring(24, 4));
                            costoaliseo.Mese = Convert.ToInt16(messaggiorighe.Substring(28, 2));
                            costoaliseo.Giorno = Convert.ToInt16(messaggiorighe.Substring(30, 2));
                            // The hours are parsed as plain decimals, with no scaling by 100 as
                            // the other layouts apply.
                            costoaliseo.Ordinarie = Convert.ToDecimal(messaggiorighe.Substring(32, 5));
                            costoaliseo.Straordinarie = Convert.ToDecimal(messaggiorighe.Substring(37, 5));
                            // Slot n starts at 42 + (n-1)*8. It holds a 3-character code followed
                            // by a 3-character value at offset +3. For example, slot 3 has bridator
                            // code at 58-60 and bridator value at 61-63.
                            for (int cont = 1; cont < 11; cont++)
                            {
                                // This relies on the properties Codice1..Codice10 and Ore1..Ore10
                                // existing on PresenzeCosti. A missing one returns null from
                                // GetProperty and throws.
                                costoaliseo.GetType().GetProperty("Codice" + cont.ToString()).SetValue(costoaliseo, messaggiorighe.Substring(42 + ((cont - 1) * 8), 3), null);
                                decimal valore = 0M;
                                // A value that does not parse leaves Ore<n> unset instead of
                                // failing the row.
                                if (decimal.TryParse(messaggiorighe.Substring(45 + ((cont - 1) * 8), 3), out valore)) costoaliseo.GetType().GetProperty("Ore" + cont.ToString()).SetValue(costoaliseo, valore, null);
                            }
                            presenzeAliseo.Add(costoaliseo);
                        }
                    }
                    // The file is saved whole when at least one row falls in the current month and
                    // year. Rows for other periods are passed along with it.
                    if (presenzeAliseo.Count(x => x.Mese == MeseCorrente && x.Anno == AnnoCorrente) > 0)
                    {
                        provider.AggiornaPresenze(presenzeAliseo);
                    }
                    else
                    {
                        MessageBox.Show("Nessun dato da importare per il periodo richiesto");
                    }
                    break;
                // Movora files arrive as a single line made of consecutive 53-character records.
                case "M": // Movora
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    if (!(File.Exists(dlg.FileName))) return;

                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);

                    try
                    {
                        List<string> listamessaggi = new List<string>();
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            // Only the first line of the file is read. Any further lines are
                            // ignored.
                            messaggiorighe = sr.ReadLine();
                            int x = 0;
                            // A chunk is cut at every multiple of 53. A 106-character line gives
                            // two records. A trailing partial record, such as a 110-character
                            // line, makes Substring throw on the last chunk.
                            for (int i = 0; i < messaggiorighe.Length; i++)
                            {
                                if (i % 53 == 0)
                                {
                                    listamessaggi.Add(messaggiorighe.Substring(x * 53, 53));
                                    x += 1;
                                }
                            }
                        }

                        // An empty list leaves the switch with break, skipping the save but still
                        // reaching the final message.
                        if (listamessaggi.Count() == 0) break;

                        int numerorecord = 0;
                        int anno = 0;
                        int mese = 0;
                        int badge = 0;
                        int badgePrec = 0;
                        int giornoPrec = 0;
                        DateTime dataGiorno = new DateTime();
                        // This value is overwritten on every record inside the loop.
                        numerorecord = Convert.ToInt32(listamessaggi.FirstOrDefault().Substring(15, 2));
                        int tiporecord = 0;
                        int giorno = 0;
                        decimal valore = 0;
                        string codicepresenza = string.Empty;
                        // The employee filter is deferred and re-evaluated on each lookup, the
                        // same as in the other layouts.
                        var dipendenticonbadge = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        var risultato = new ObservableCollection<PresenzeImport>();
                        // Creo prima le giornate da human
                        foreach (var messaggi in listamessaggi)
                        {
                            RigaStato = messaggi;
                            numerorecord = Convert.ToInt32(messaggi.Substring(15, 2));
                            // The record type is in characters 0-1. Type 1 holds daily hours and
                            // codes, type 3 holds leave, and any other type is ignored.
                            tiporecord = Convert.ToInt32(messaggi.Substring(0, 2));

                            switch (tiporecord)
                            {
                                case 1:
                                    // Type 1 layout: characters 17-22 are the badge, 26-27 the
                                    // code type, 32-35 the hours as HHMM-style parts, 36-37 the
                                    // two-digit year, 38-39 the month, 40-41 the day, and 51-52
                                    // the subcode.
                                    anno = Convert.ToInt32(messaggi.Substring(36, 2));
                                    anno += 2000;
                                    mese = Convert.ToInt32(messaggi.Substring(38, 2));
                                    // Records for other periods and unknown badges are skipped
                                    // without being logged. The continue moves on to the next
                                    // record.
                                    if (mese != MeseCorrente || anno != AnnoCorrente) continue;
                                    badge = Convert.ToInt32(messaggi.Substring(17, 6));
                                    var dipendente = dipendenticonbadge.FirstOrDefault(z => z.IdentificativoPresenze == badge);
                                    if (dipendente == null) continue;
                                    // The records must be grouped by badge. The month skeleton is
                                    // built on the first record of each badge, so a badge that
                                    // reappears after another one would get bridator days created a
                                    // second time.
                                    if (badge != badgePrec)
                                    {
                                        // Creo tutti i record 
                                        var datainiziocreacorretto = new DateTime(AnnoCorrente, MeseCorrente, 01);
                                        // The range runs from the first to the last day of the
                                        // month, for example 1 to 30 for April. Hire and dismissal
                                        // dates inside the month narrow it.
                                        var datafinecreacorretto = new DateTime(AnnoCorrente, MeseCorrente, 01).AddMonths(1);
                                        datafinecreacorretto = datafinecreacorretto.AddDays(-1);
                                        if (dipendente.DataAssunzione.Month == MeseCorrente && dipendente.DataAssunzione.Year == AnnoCorrente) datainiziocreacorretto = dipendente.DataAssunzione;
                                        if (dipendente.DataLicenziamento != null)
                                        {
                                            if (dipendente.DataLicenziamento.Value.Month == MeseCorrente && dipendente.DataLicenziamento.Value.Year == AnnoCorrente) datafinecreacorretto = dipendente.DataLicenziamento.Value;
                                        }

                                        // A record is created for every day in range, even days
                                        // with no clock data. Later records only fill these
                                        // pre-built days.
                                        for (var data = datainiziocreacorretto; data <= datafinecreacorretto; data = data.AddDays(1))
                                        {
                                            var recordcheckaggiungi = new PresenzeImport();
                                            recordcheckaggiungi.Dipendente = new Dipendenti();
                                            recordcheckaggiungi.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            recordcheckaggiungi.Dipendente.DataInizio = dipendente.DataInizio;
                                            recordcheckaggiungi.Dipendente.DataFine = dipendente.DataFine;
                                            recordcheckaggiungi.PresenzaDettaglio = new Model.Presenze();
                                            recordcheckaggiungi.PresenzaDettaglio.IdRapportiLavoro = recordcheckaggiungi.Dipendente.IdRapporto;
                                            recordcheckaggiungi.PresenzaDettaglio.Data = data;
                                            recordcheckaggiungi.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                            risultato.Add(recordcheckaggiungi);
                                            // Controllo per orari standard 
                                            var dipendentevariante = provider.CercaDipendentiVarianti(dipendente, data);
                                            if (Varie.GiornoFestivo(data, dipendentevariante.GiornoPatrono))
                                            {
                                                // On a holiday, a 5-day schedule adds the "not
                                                // taken" holiday code when the day is a Sunday and
                                                // the "taken" code otherwise. A 6-day schedule adds
                                                // "not taken" only on the rest day. An "A" schedule
                                                // adds nothing.
                                                switch (dipendentevariante.TipoOrarioSettimanale)
                                                {
                                                    case "5": // 5 Giorni 
                                                        if (data.DayOfWeek == DayOfWeek.Sunday)
                                                        {
                                                            // Aggiungo codice festività non goduta 
                                                            if (!FunzioniNumeriche.IsNullOrZero(provider.DGpaghe.CodPresFestivitaNonGoduta)) VerificaPresenzaCodiceFestivoMovora(recordcheckaggiungi, provider.DGpaghe.CodPresFestivitaNonGoduta.Value);
                                                        }
                                                        else
                                                        {
                                                            // Aggiungo codice festività goduta 
                                                            if (!FunzioniNumeriche.IsNullOrZero(provider.DGpaghe.CodPresFestivitaGoduta)) VerificaPresenzaCodiceFestivoMovora(recordcheckaggiungi, provider.DGpaghe.CodPresFestivitaGoduta.Value);
                                                        }
                                                        break;
                                                    case "6": // 6 Giorni o A ore 
                                                    case "A":
                                                        if (dipendentevariante.TipoOrarioSettimanale == "6")
                                                        {
                                                            var giorno2 = 0;
                                                            // With no rest day set, 0 is used, which matches
                                                            // Sunday in DayOfWeek.
                                                            if (dipendentevariante.GiornoRiposo != null) giorno2 = dipendentevariante.GiornoRiposo.Value;
                                                            if ((int)data.DayOfWeek == giorno2)
                                                            {
                                                                // Aggiungo codice festività non goduta 
                                                                if (!FunzioniNumeriche.IsNullOrZero(provider.DGpaghe.CodPresFestivitaNonGoduta)) VerificaPresenzaCodiceFestivoMovora(recordcheckaggiungi, provider.DGpaghe.CodPresFestivitaNonGoduta.Value);
                                                            }
                                                        }
                                                        break;
                                                }
                                            }
                                            // The 4th of November always gets the "not taken"
                                            // holiday code, regardless of the schedule and on top
                                            // of any code added above.
                                            if (data.Month == 11 && data.Day == 4)
                                            {
                                                // Aggiungo codice festività non goduta 
                                                if (!FunzioniNumeriche.IsNullOrZero(provider.DGpaghe.CodPresFestivitaNonGoduta)) VerificaPresenzaCodiceFestivoMovora(recordcheckaggiungi, provider.DGpaghe.CodPresFestivitaNonGoduta.Value);
                                            }
                                        }
                                        // giornoPrec is reset so that the day-order check starts
                                        // fresh for each badge.
                                        badgePrec = badge;
                                        giornoPrec = 0;
                                    }
                                    // Valorizzo le ore lavorate
                                    giorno = Convert.ToInt32(messaggi.Substring(40, 2));
                                    dataGiorno = new DateTime(anno, mese, giorno);
                                    var tipocodice = messaggi.Substring(26, 2);
                                    // For code type "01", a blank subcode becomes "RP" and is then
                                    // cleared to "" by the next line, because blank is not "01".
                                    // Only an "01"/"01" pair stays "01", and any other subcode
                                    // becomes "".
                                    if (tipocodice == "01")
                                    {
                                        if (messaggi.Substring(51, 2) == "  ") tipocodice = "RP";
                                        if (messaggi.Substring(51, 2) != "01") tipocodice = "";
                                    }
                                    // If the date falls before the hire or after the dismissal
                                    // date, no pre-built record exists. recordcheck is then null,
                                    // and the lines below throw and abort the import.
                                    var recordcheck = risultato.FirstOrDefault(z => z.Dipendente.IdRapporto == dipendente.IdRapporto && z.PresenzaDettaglio.Data == dataGiorno);
                                    switch (tipocodice)
                                    {
                                        case "01":
                                            // Records for a day earlier than the last one handled
                                            // for this badge are ignored, so the file is expected
                                            // in ascending day order.
                                            if (giorno < giornoPrec) continue;
                                            if (messaggi.Substring(51, 2) != "01") continue;
                                            // The two digits at 32-33 plus the two at 34-35
                                            // divided by 100 give the value, so "0830" becomes
                                            // 8.30.
                                            valore = Convert.ToDecimal(messaggi.Substring(32, 2)) + (Convert.ToDecimal(messaggi.Substring(34, 2)) / 100);
                                            recordcheck.PresenzaDettaglio.Valore = valore;
                                            giornoPrec = giorno;
                                            break;
                                        case "  ":
                                        case "":
                                            // An empty type sends the 2-character subcode straight
                                            // to VerificaPresenzaCodiceMovora without the
                                            // day-order check.
                                            codicepresenza = messaggi.Substring(51, 2);
                                            VerificaPresenzaCodiceMovora(recordcheck, messaggi, codicepresenza);
                                            break;
                                        default:
                                            if (giorno < giornoPrec) continue;
                                            // Other types are prefixed with "3", so type "05"
                                            // becomes code "305".
                                            codicepresenza = "3" + tipocodice;
                                            if (tipocodice == "RP") codicepresenza = "301";
                                            VerificaPresenzaCodiceMovora(recordcheck, messaggi, codicepresenza);
                                            giornoPrec = giorno;
                                            break;
                                    }
                                    break;
                                case 3: // Ferie
                                    // Type 3 layout: characters 17-22 are the badge, 28-29 the
                                    // year, 30-31 the month, 32-35 the value taken whole, with no
                                    // /100, and 50-52 the code. Only codes 072 and 073 are kept.
                                    anno = Convert.ToInt32(messaggi.Substring(28, 2));
                                    anno += 2000;
                                    mese = Convert.ToInt32(messaggi.Substring(30, 2));
                                    if (mese != MeseCorrente || anno != AnnoCorrente) continue;
                                    codicepresenza = messaggi.Substring(50, 3);
                                    if (codicepresenza != "072" && codicepresenza != "073") continue;
                                    // The code lookup may return null, and a null code is stored
                                    // as is.
                                    var codicepresRecord = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza);
                                    badge = Convert.ToInt32(messaggi.Substring(17, 6));
                                    dipendente = dipendenticonbadge.FirstOrDefault(z => z.IdentificativoPresenze == badge);
                                    valore = Convert.ToDecimal(messaggi.Substring(32, 4));
                                    var codicepresenze = new PresenzeGestioneCodici();
                                    codicepresenze.CodicePresenza = codicepresRecord;
                                    codicepresenze.Valore = valore;
                                    // Leave is attached to the first day of the month. It is
                                    // matched by object reference to the source employee, while
                                    // the pre-built records hold copies, so this lookup may find
                                    // nothing.
                                    var recordcheck2 = risultato.FirstOrDefault(z => z.Dipendente == dipendente && z.PresenzaDettaglio.Data == new DateTime(anno, mese, 1));
                                    recordcheck2.PresenzeCodici.Add(codicepresenze);
                                    break;
                            }
                        }

                        // Everything is saved in one call after all records are processed,
                        // including the day skeletons with no hours.
                        if (risultato.Count > 0) provider.AggiornaPresenzeImport(risultato);
                        MessageBox.Show("Acquisizione terminata", InfoGlobali.TitoloMessaggio);
                        RigaStato = string.Empty;
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;
                // Dabliu layout: characters 0-3 are the company, 4-5 the section, 6-15 the
                // employee id, 16-19 the year, 20-21 the month, 22-23 the day, 24-26 and 28-29 the
                // hours and hundredths, then 9-character code slots from 30.
                case "D": // Dabliu
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    if (!(File.Exists(dlg.FileName))) return;
                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
                    try
                    {

                        messaggiorighe = string.Empty;
                        int anno = 0;
                        int mese = 0;
                        int id = 0;
                        int sezione = 0;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            messaggiorighe = sr.ReadLine();
                            id = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                            anno = Convert.ToInt32(messaggiorighe.Substring(16, 4));
                            mese = Convert.ToInt32(messaggiorighe.Substring(20, 2));
                        }
                        // The period is checked before the company, which is the reverse of the
                        // Gamma order. Either mismatch ends the method with no final message.
                        if (anno != AnnoCorrente || mese != MeseCorrente)
                        {
                            MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        if (id != AziendaCorrente.Codice)
                        {
                            MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        int identificativo;
                        int giorno;
                        var dipendenticonidentificativo = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        ObservableCollection<PresenzeImport> presenze = new ObservableCollection<PresenzeImport>();
                        decimal valore = 0M;
                        string codicepresenza = string.Empty;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            while (sr.Peek() >= 0)
                            {
                                messaggiorighe = sr.ReadLine();
                                RigaStato = messaggiorighe;
                                id = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                                sezione = Convert.ToInt32(messaggiorighe.Substring(4, 2));
                                identificativo = Convert.ToInt32(messaggiorighe.Substring(6, 10));
                                anno = Convert.ToInt32(messaggiorighe.Substring(16, 4));
                                mese = Convert.ToInt32(messaggiorighe.Substring(20, 2));
                                giorno = Convert.ToInt32(messaggiorighe.Substring(22, 2));
                                valore = 0;
                                // The value is the integer part plus the hundredths, so "008" and
                                // "30" give 8.30. It is zero when either part is blank.
                                if (!string.IsNullOrEmpty(messaggiorighe.Substring(24, 3).Trim()) && !string.IsNullOrEmpty(messaggiorighe.Substring(28, 2).Trim())) valore = Convert.ToDecimal(messaggiorighe.Substring(24, 3)) + (Convert.ToDecimal(messaggiorighe.Substring(28, 2)) / 100);
                                if (id != 0 && sezione != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                                {
                                    var dipendente = dipendenticonidentificativo.FirstOrDefault(z => z.IdentificativoPresenze == identificativo);
                                    if (dipendente != null)
                                    {
                                        // A new record is made for every line with no merging, so
                                        // two lines for the same employee and day produce two
                                        // records.
                                        var recordaggiungi = new PresenzeImport();
                                        recordaggiungi.Dipendente = new Dipendenti();
                                        recordaggiungi.Dipendente.IdRapporto = dipendente.IdRapporto;
                                        recordaggiungi.Dipendente.DataInizio = dipendente.DataInizio;
                                        recordaggiungi.Dipendente.DataFine = dipendente.DataFine;
                                        recordaggiungi.PresenzaDettaglio = new Model.Presenze();
                                        recordaggiungi.PresenzaDettaglio.IdRapportiLavoro = recordaggiungi.Dipendente.IdRapporto;
                                        recordaggiungi.PresenzaDettaglio.Data = new DateTime(anno, mese, giorno);
                                        recordaggiungi.PresenzaDettaglio.Valore = valore;
                                        recordaggiungi.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                        // Preparo i record per le presenze 
                                        messaggiorighe = messaggiorighe.Substring(30, messaggiorighe.Length - 30);
                                        if (messaggiorighe.Length != 0)
                                        {
                                            while (messaggiorighe.Length != 0)
                                            {
                                                valore = 0M;
                                                codicepresenza = messaggiorighe.Substring(0, 3);
                                                // A final piece of 8 characters or fewer gives only
                                                // bridator code, with a zero value, and ends the loop.
                                                if (messaggiorighe.Length > 8)
                                                {
                                                    if (!string.IsNullOrEmpty(messaggiorighe.Substring(3, 3).Trim()) && !string.IsNullOrEmpty(messaggiorighe.Substring(7, 2).Trim())) valore = Convert.ToDecimal(messaggiorighe.Substring(3, 3)) + (Convert.ToDecimal(messaggiorighe.Substring(7, 2)) / 100);
                                                    messaggiorighe = messaggiorighe.Substring(9, messaggiorighe.Length - 9);
                                                }
                                                else
                                                {
                                                    messaggiorighe = "";
                                                }
                                                var codicepresRecord = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza.Trim());
                                                // Codes missing from ListaPresenzecodici are dropped
                                                // without any log entry.
                                                if (codicepresRecord != null)
                                                {
                                                    PresenzeGestioneCodici codicepresenze = new PresenzeGestioneCodici();
                                                    codicepresenze.CodicePresenza = codicepresRecord;
                                                    codicepresenze.Valore = valore;
                                                    recordaggiungi.PresenzeCodici.Add(codicepresenze);
                                                }
                                            }
                                        }
                                        presenze.Add(recordaggiungi);
                                    }
                                }
                            }
                        }
                        // Salvo le presenze
                        if (presenze.Count > 0)
                        {
                            provider.AggiornaPresenzeImport(presenze);
                            MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio);
                        }
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;
                // Step layout: characters 0-3 are the company, 6-9 the employee, 10-13 the year,
                // 14-15 the month, 16-17 the day, 24-26 the code, and 28-29 plus 30-31 the hours
                // and hundredths.
                case "S": // Step
                    dlg = new OpenFileDialog();
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    if (!(File.Exists(dlg.FileName))) return;
                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
                    try
                    {
                        int anno = 0;
                        int mese = 0;
                        messaggiorighe = string.Empty;
                        int id = 0;

                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            messaggiorighe = sr.ReadLine();
                            id = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                            anno = Convert.ToInt32(messaggiorighe.Substring(10, 4));
                            mese = Convert.ToInt32(messaggiorighe.Substring(14, 2));
                        }
                        if (anno != AnnoCorrente || mese != MeseCorrente)
                        {
                            MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        if (id != AziendaCorrente.Codice)
                        {
                            MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        int identificativo;
                        int giorno;
                        var dipendenticonidentificativo = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        ObservableCollection<Model.PresenzeImport> presenze = new ObservableCollection<Model.PresenzeImport>();
                        decimal valore = 0M;
                        string codicepresenza = string.Empty;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            while (sr.Peek() >= 0)
                            {
                                messaggiorighe = sr.ReadLine();
                                RigaStato = messaggiorighe;
                                id = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                                identificativo = Convert.ToInt32(messaggiorighe.Substring(6, 4));
                                anno = Convert.ToInt32(messaggiorighe.Substring(10, 4));
                                mese = Convert.ToInt32(messaggiorighe.Substring(14, 2));
                                giorno = Convert.ToInt32(messaggiorighe.Substring(16, 2));
                                if (id != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                                {
                                    var datapresenze = new DateTime(anno, mese, giorno);
                                    valore = 0M;
                                    if (!string.IsNullOrEmpty(messaggiorighe.Substring(28, 4).Trim())) valore = Convert.ToDecimal(messaggiorighe.Substring(28, 2)) + (Convert.ToDecimal(messaggiorighe.Substring(30, 2)) / 100);
                                    codicepresenza = messaggiorighe.Substring(24, 3);
                                    var dipendente = dipendenticonidentificativo.FirstOrDefault(z => z.IdentificativoPresenze == identificativo);
                                    if (dipendente != null)
                                    {
                                        // Lines for the same employee and day merge into one
                                        // record, keyed on the employment relation id and the
                                        // date.
                                        var record = presenze.FirstOrDefault(x => x.PresenzaDettaglio.IdRapportiLavoro == dipendente.IdRapporto && x.PresenzaDettaglio.Data == datapresenze);
                                        if (record == null)
                                        {
                                            record = new PresenzeImport();
                                            record.Dipendente = new Dipendenti();
                                            record.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            record.Dipendente.DataInizio = dipendente.DataInizio;
                                            record.Dipendente.DataFine = dipendente.DataFine;
                                            record.PresenzaDettaglio = new Model.Presenze();
                                            record.PresenzaDettaglio.IdRapportiLavoro = record.Dipendente.IdRapporto;
                                            record.PresenzaDettaglio.Data = datapresenze;
                                            record.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                            presenze.Add(record);
                                        }
                                        // The ordinary-time code "01 " sets the day's worked
                                        // value, and the last such line wins. Every other known
                                        // code is added as a code line.
                                        if (codicepresenza == "01 ") // Tempo ord.
                                        {
                                            record.PresenzaDettaglio.Valore = valore;
                                        }
                                        else
                                        {
                                            var codicepresRecord = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza.Trim());
                                            if (codicepresRecord != null)
                                            {
                                                PresenzeGestioneCodici codicepresenze = new PresenzeGestioneCodici();
                                                codicepresenze.CodicePresenza = codicepresRecord;
                                                codicepresenze.Valore = valore;
                                                record.PresenzeCodici.Add(codicepresenze);
                                            }
                                        }
                                    }
                                }
                            }
                        }
                        // Salvo le presenze
                        if (presenze.Count > 0)
                        {
                            provider.AggiornaPresenzeImport(presenze);
                            MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio);
                        }
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;

                // This table maps clock codes to payroll attendance codes. Entries with an empty
                // destination never match a code in the list, so they are logged as missing.
                // Lookups are case-sensitive: "A" and "a" are different entries.
                case "CSS":
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    if (!(File.Exists(dlg.FileName))) return;

                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
                    var codiciConversione = new ObservableCollection<ConversioneCodici>();
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "A", CodiceDestinazione = "PAR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "AR", CodiceDestinazione = "AR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "AS", CodiceDestinazione = "AS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "B", CodiceDestinazione = "CIS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "C", CodiceDestinazione = "CIG" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "CO", CodiceDestinazione = "CON" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "CR", CodiceDestinazione = "CF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "CS", CodiceDestinazione = "CDS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "D", CodiceDestinazione = "DS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "DM", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "E", CodiceDestinazione = "FES" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "F", CodiceDestinazione = "FER" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "FO", CodiceDestinazione = "FG" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "FS", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "FT", CodiceDestinazione = "STR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "G", CodiceDestinazione = "FN" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "GR", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "H3", CodiceDestinazione = "PAR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "H4", CodiceDestinazione = "PAR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "H5", CodiceDestinazione = "104" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "H6", CodiceDestinazione = "104" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "H7", CodiceDestinazione = "104" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "HA", CodiceDestinazione = "MAT" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "HF", CodiceDestinazione = "MAF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "HO", CodiceDestinazione = "MAT" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "HP", CodiceDestinazione = "MAT" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "I", CodiceDestinazione = "I" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "J", CodiceDestinazione = "STF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "J1", CodiceDestinazione = "SNF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "K", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "L", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "LF", CodiceDestinazione = "LAF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M", CodiceDestinazione = "M" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M2", CodiceDestinazione = "PAR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M3", CodiceDestinazione = "104" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M4", CodiceDestinazione = "PAR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M5", CodiceDestinazione = "104" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M6", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "N", CodiceDestinazione = "STN" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "O", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "P", CodiceDestinazione = "PR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "P1", CodiceDestinazione = "PR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "PE", CodiceDestinazione = "PEL" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "PS", CodiceDestinazione = "PS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "Q", CodiceDestinazione = "CON" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "R", CodiceDestinazione = "PR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "RC", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "RM", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "S", CodiceDestinazione = "STR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "T", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "X", CodiceDestinazione = "CM" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "Y", CodiceDestinazione = "AS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "YH", CodiceDestinazione = "ASS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "Z", CodiceDestinazione = "SC" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "a", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "i", CodiceDestinazione = "LAF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "ii", CodiceDestinazione = "LAN" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "l", CodiceDestinazione = "PL" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "p", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "ps", CodiceDestinazione = "PRS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "r", CodiceDestinazione = "RC" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "sn", CodiceDestinazione = "STN" });
                    try
                    {
                        int identificativo;
                        messaggiorighe = string.Empty;
                        int anno = 0;
                        int giorno = 0;
                        int mese = 0;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            messaggiorighe = sr.ReadLine();
                            // The first line carries the month at characters 0-1 and a 3-digit
                            // company code at 4-6, read into the anno variable. No year is
                            // checked, because the rows use AnnoCorrente.
                            anno = Convert.ToInt32(messaggiorighe.Substring(4, 3));
                            mese = Convert.ToInt32(messaggiorighe.Substring(0, 2));
                        }
                        if (mese != MeseCorrente)
                        {
                            MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        // Unlike the other layouts, a company mismatch only asks for confirmation.
                        // The default answer is No.
                        if (anno != AziendaCorrente.Codice)
                        {
                            if (MessageBox.Show("Il codice azienda non corrisponde! Confermi lo stesso l'importazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
                        }

                        var dipendenticonidentificativo = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        ObservableCollection<PresenzeImport> presenze = new ObservableCollection<PresenzeImport>();
                        decimal valore = 0M;
                        string codicepresenza = string.Empty;
                        bool swerrore = false;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            while (sr.Peek() >= 0)
                            {
                                messaggiorighe = sr.ReadLine();
                                RigaStato = messaggiorighe;
                                // Row layout: characters 2-3 are the day, 11-16 the employee,
                                // 20-25 the code, and 56-57 plus 58-59 the hours and hundredths.
                                identificativo = Convert.ToInt32(messaggiorighe.Substring(11, 6));
                                anno = AnnoCorrente;
                                mese = MeseCorrente;
                                giorno = Convert.ToInt32(messaggiorighe.Substring(2, 2));
                                // The date is always built in the current month and year. A day
                                // beyond the month's length throws and aborts the import.
                                var datapresenze = new DateTime(anno, mese, giorno);
                                var dipendente = dipendenticonidentificativo.FirstOrDefault(z => z.IdentificativoPresenze == identificativo);
                                if (dipendente != null)
                                {
                                    var record = presenze.FirstOrDefault(x => x.Dipendente.IdentificativoPresenze == identificativo && x.PresenzaDettaglio.Data == datapresenze);
                                    if (record == null)
                                    {
                                        record = new PresenzeImport();
                                        record.Dipendente = new Dipendenti();
                                        record.Dipendente.IdRapporto = dipendente.IdRapporto;
                                        record.Dipendente.DataInizio = dipendente.DataInizio;
                                        record.Dipendente.DataFine = dipendente.DataFine;
                                        record.Dipendente.IdentificativoPresenze = identificativo;
                                        record.PresenzaDettaglio = new Model.Presenze();
                                        record.PresenzaDettaglio.IdRapportiLavoro = record.Dipendente.IdRapporto;
                                        record.PresenzaDettaglio.Data = datapresenze;
                                        record.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                        presenze.Add(record);
                                    }
                                    codicepresenza = messaggiorighe.Substring(20, 6);
                                    valore = Convert.ToDecimal(messaggiorighe.Substring(56, 2)) + (Convert.ToDecimal(messaggiorighe.Substring(58, 2)) / 100);
                                    // Code "O" sets the worked value. "GR" is ignored, and any
                                    // other code is translated through the table above.
                                    if (codicepresenza.Trim() == "O") // Tempo ord.
                                    {
                                        record.PresenzaDettaglio.Valore = valore;
                                    }
                                    else
                                    {
                                        if (codicepresenza.Trim() != "GR")
                                        {
                                            // Ricavo il codice di destinazione 
                                            string codicedestinazione = string.Empty;
                                            var codiceConv = codiciConversione.FirstOrDefault(x => x.CodiceOrigine == codicepresenza.Trim());
                                            if (codiceConv != null) codicedestinazione = codiceConv.CodiceDestinazione;
                                            // Lookup failures caused by an unmapped or empty
                                            // destination are logged with the source code and
                                            // flagged in swerrore.
                                            var codicepresRecord = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicedestinazione);
                                            if (codicepresRecord != null)
                                            {
                                                PresenzeGestioneCodici codicepresenze = new PresenzeGestioneCodici();
                                                codicepresenze.CodicePresenza = codicepresRecord;
                                                codicepresenze.Valore = valore;
                                                record.PresenzeCodici.Add(codicepresenze);
                                            }
                                            else
                                            {
                                                swerrore = true;
                                                ErroriAcquisizione = ErroriAcquisizione + "Manca codice presenza " + codicepresenza + Environment.NewLine;
                                            }
                                        }
                                    }
                                }
                                else
                                {
                                    swerrore = true;
                                    ErroriAcquisizione = ErroriAcquisizione + "Manca identificativo " + identificativo.ToString() + Environment.NewLine;
                                }
                            }
                        }
                        // Salvo le presenze
                        if (presenze.Count > 0)
                        {
                            // The valid rows are saved even when errors were logged. The error
                            // message box follows the save.
                            provider.AggiornaPresenzeImport(presenze);
                            MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio);
                        }
                        if (swerrore) MessageBox.Show("Presenza di errori nell'acquisizione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;
                case "COM": // Presenze da commesse 
                    // Hours come from job orders, with no file involved. swAzzeraImport is passed
                    // on to the provider.
                    provider.AggiornaPresenzeDaCommesse(AnnoCorrente, MeseCorrente, AziendaCorrente.Id, swAzzeraImport);
                    break;
                // DATEV layout: characters 0-2 are the company, 3-8 the employee, 9-10 the day,
                // 11-12 the month, 13-14 the two-digit year, 15-17 the code, and 18-20 plus 21-22
                // the hours and hundredths.
                case "DATEV":
                    dlg = new OpenFileDialog();
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    if (!(File.Exists(dlg.FileName))) return;
                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
                    try
                    {

                        messaggiorighe = string.Empty;
                        int anno = 0;
                        int mese = 0;
                        int id = 0;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            messaggiorighe = sr.ReadLine();
                            id = Convert.ToInt32(messaggiorighe.Substring(0, 3));
                            mese = Convert.ToInt32(messaggiorighe.Substring(11, 2));
                            anno = Convert.ToInt32(messaggiorighe.Substring(13, 2));
                            anno += 2000;
                        }
                        if (anno != AnnoCorrente || mese != MeseCorrente)
                        {
                            MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        if (id != AziendaCorrente.Codice)
                        {
                            MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        int identificativo;
                        int giorno;
                        var dipendenticonidentificativo = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        ObservableCollection<PresenzeImport> presenze = new ObservableCollection<PresenzeImport>();
                        decimal valore = 0M;
                        string codicepresenza = string.Empty;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            while (sr.Peek() >= 0)
                            {
                                messaggiorighe = sr.ReadLine();
                                RigaStato = messaggiorighe;
                                id = Convert.ToInt32(messaggiorighe.Substring(0, 3));
                                identificativo = Convert.ToInt32(messaggiorighe.Substring(3, 6));
                                anno = Convert.ToInt32(messaggiorighe.Substring(13, 2));
                                anno += 2000;
                                mese = Convert.ToInt32(messaggiorighe.Substring(11, 2));
                                giorno = Convert.ToInt32(messaggiorighe.Substring(9, 2));
                                if (id != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                                {
                                    var datapresenze = new DateTime(anno, mese, giorno);
                                    valore = 0M;
                                    // A blank 5-character field gives a zero value. Otherwise 3
                                    // integer digits plus 2 hundredths, so "00830" becomes 8.30.
                                    if (!string.IsNullOrEmpty(messaggiorighe.Substring(18, 5).Trim())) valore = Convert.ToDecimal(messaggiorighe.Substring(18, 3)) + (Convert.ToDecimal(messaggiorighe.Substring(21, 2)) / 100);
                                    codicepresenza = messaggiorighe.Substring(15, 3);
                                    var dipendente = dipendenticonidentificativo.FirstOrDefault(z => z.IdentificativoPresenze == identificativo);
                                    if (dipendente != null)
                                    {
                                        var record = presenze.FirstOrDefault(x => x.Dipendente.IdRapporto == dipendente.IdRapporto && x.PresenzaDettaglio.Data == datapresenze);
                                        if (record == null)
                                        {
                                            record = new PresenzeImport();
                                            record.Dipendente = new Dipendenti();
                                            record.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            record.Dipendente.DataInizio = dipendente.DataInizio;
                                            record.Dipendente.DataFine = dipendente.DataFine;
                                            record.PresenzaDettaglio = new Model.Presenze();
                                            record.PresenzaDettaglio.IdRapportiLavoro = record.Dipendente.IdRapporto;
                                            record.PresenzaDettaglio.Data = datapresenze;
                                            record.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                            presenze.Add(record);
                                        }
                                        // Code "001" sets the worked value. Other codes go to the
                                        // code list only if they exist there, and unknown ones are
                                        // dropped without a log entry.
                                        if (codicepresenza == "001") // Tempo ord.
                                        {
                                            record.PresenzaDettaglio.Valore = valore;
                                        }
                                        else
                                        {
                                            var codicepresRecord = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza.Trim());
                                            if (codicepresRecord != null)
                                            {
                                                PresenzeGestioneCodici codicepresenze = new PresenzeGestioneCodici();
                                                codicepresenze.CodicePresenza = codicepresRecord;
                                                codicepresenze.Valore = valore;
                                                record.PresenzeCodici.Add(codicepresenze);
                                            }
                                        }
                                    }
                                }
                            }
                        }
                        // Salvo le presenze
                        if (presenze.Count > 0)
                        {
                            provider.AggiornaPresenzeImport(presenze);
                            MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio);
                        }

                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;
            }
            // This final message is shown after every completed branch, including failures caught
            // above, but not after the early returns. DefaultDesktopOnly shows it on the default
            // desktop rather than owned by the application window.
            MessageBox.Show("Fine importazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information, MessageBoxResult.OK, MessageBoxOptions.DefaultDesktopOnly);
        }
    }
}
