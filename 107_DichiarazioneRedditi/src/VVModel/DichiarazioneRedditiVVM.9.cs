/*
 * Turns the company's accounting data for one fiscal year into fixed-width income-return records
 * written to text files. Each CalcoloDati method loads balances into SaldiConti and balance-sheet
 * values into ListaValoriCEE, empties DatiRedditi, runs the calculation and then calls
 * CreaRedditi, which writes one padded row through the StreamWriter it is given. The calculation
 * walks the income entries of a section and keeps those with a yearly row. For each mapping rule
 * of an entry, it passes the matching balances to AggiornaDatiRedditi, which adds or subtracts an
 * amount into the one DatiRedditi row for that entry's position. The shared fields must be loaded
 * and DatiRedditi emptied before a calculation, because totals build on whatever rows the
 * collection already holds.
 */
using Libreria;
using System;
using GestioneAnagrafica.Model;
using DichiarazioneRedditi.Model;
using System.IO;
using System.Linq;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using DichiarazioneRedditi.DataAccess;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace DichiarazioneRedditi.VVModel
{
    public partial class DichiarazioneRedditiVVM : INotifyPropertyChanged
    {
        //CALCOLO VALORI REDDITI               
        private void CalcoloValoriRedditi(string modello)
        {
            //Alimento la lista dei dati reddituali (quadri)
            foreach (Vociredditi voce in ListaVociRedditi.Where(x => x.Quadro == modello))
            {
                // Each entry is handled on its own pass. valoreok starts true and only the IRAP
                // section test clears it, so outside IRAP models every entry whose Quadro equals
                // modello is calculated. modello is the model code joined with the section, for
                // example "750" + "F" gives "750F", which must equal Quadro exactly.
                bool valoreok = true;

                // For IRAP returns, an entry with a section of bridator own counts only when that
                // section matches SezioneIrap, ignoring case. An entry with no section applies to
                // every section.
                if (modello.ToUpper().Contains("IRAP"))
                {
                    // Example: with SezioneIrap "a", an entry section "A" still matches after
                    // upper-casing and the entry is kept, while an entry section "B" is skipped.
                    if (voce.Sezioneirap != null && voce.Sezioneirap.ToUpper() != SezioneIrap.ToUpper())
                        valoreok = false;
                }

                if (valoreok)
                {
                    // Only entries with a yearly row for esercizio take part. That row supplies
                    // PosizioneRigoImporto, the position under which the totals are later grouped.
                    Vociredditiesercizio voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == esercizio);

                    // Passing 0 as the activity lets balances of every activity add into the
                    // entry.
                    if (voceanno != null)
                        CalcoloVoceRedditi(voce, voceanno, 0);
                }
            }
        }


        /// <summary>
        /// Sums every mapping rule of the entry into bridator line total. A rule may set a ledger
        /// account, a customer/supplier sector and a balance-sheet item, and each one that is set
        /// adds bridator own amounts.
        /// </summary>
        private void CalcoloVoceRedditi(Vociredditi voce, Vociredditiesercizio voceanno, int idattivita)
        {
            // Every rule linked to the entry by IdVoceReddito is applied in turn. A single rule
            // can contribute through all three sources below, because each block is tested on its
            // own and they are not alternatives.
            foreach (Raccordoredditi raccordo in ListaRaccordi.Where(x => x.IdVoceReddito == voce.Id))
            {
                //CALCOLO SU SALDI CONTABILI                
                if (!FunzioniNumeriche.IsNullOrZero(raccordo.IdSchedaContabile))
                {
                    // One account can have several balance rows, for example one per activity, and
                    // each row is added on bridator own.
                    foreach (SaldiContabili saldo in SaldiConti.Where(x => x.IdConto == raccordo.IdSchedaContabile))
                    {
                        // With idattivita 0 every row passes; otherwise only rows of that activity
                        // pass. Example: idattivita 3 keeps rows with IdAttivita 3 and drops rows
                        // with IdAttivita 1.
                        if ((idattivita != 0 && saldo.IdAttivita == idattivita) || idattivita == 0)
                            AggiornaDatiRedditi(voce, voceanno, raccordo, saldo);
                    }
                }

                //CALCOLO SU PARTITE CONTABILI
                if (!FunzioniNumeriche.IsNullOrZero(raccordo.IdSettoreAttivita))
                {
                    // Only balances whose TipoConto is C, F or S are scanned. For each one, the
                    // code looks for a party whose Id equals the balance's IdConto.
                    foreach (SaldiContabili saldo in SaldiConti.Where(x => x.TipoConto == "C" || x.TipoConto == "F" || x.TipoConto == "S"))
                    {
                        // The balance is matched to bridator party by IdClientefornitore, and the
                        // party's sector is then compared with the one the rule asks for.
                        ClientiFornitori clifor = ListaClifor.FirstOrDefault(x => x.Id == saldo.IdConto);

                        // A balance counts only when its party's sector equals the rule's
                        // IdSettoreAttivita, so one rule collects the balances of every party in
                        // that sector.
                        if (clifor.IdSettoreAttivita == raccordo.IdSettoreAttivita)
                        {
                            // This is the same activity filter as for ledger accounts: 0 lets
                            // every row through.
                            if ((idattivita != 0 && saldo.IdAttivita == idattivita) || idattivita == 0)
                                AggiornaDatiRedditi(voce, voceanno, raccordo, saldo);
                        }
                    }
                }

                //CALCOLO SU TASSONOMIA CE BILANCI
                if (!FunzioniNumeriche.IsNullOrZero(raccordo.IdTassonomiaBilanci))
                {
                    // Only the first value with the rule's taxonomy id is used, and a missing
                    // value adds nothing. This block does not look at idattivita, so in STS runs,
                    // where DatiRedditi is emptied per activity, each activity's totals receive
                    // the same amount.
                    Ceebilanciovalori valore = ListaValoriCEE.FirstOrDefault(x => x.IdTassonomia == raccordo.IdTassonomiaBilanci);

                    if (valore != null)
                    {
                        // This balance is built only to carry the balance-sheet amount, as its
                        // debit (the balance is always worked out from opening, debit and
                        // credit), so only the "D", "+", "-" and "S" amount types give a figure
                        // here. IdAttivita is left unset, so the first activity is used as
                        // reference.
                        SaldiContabili saldo = new SaldiContabili();
                        saldo.Dare = (decimal)valore.Importo;
                        // The built balance goes through the same amount-type and sign logic as a
                        // real balance row.
                        AggiornaDatiRedditi(voce, voceanno, raccordo, saldo);
                    }
                }
            }
        }

        /// <summary>
        /// Adds one balance into the running total of the entry's position. First it looks up an
        /// activity: ListaAttivita.First() when the balance has no IdAttivita, otherwise the one
        /// with the matching Id. It then takes that activity's first yearly row for Esercizio, or a
        /// new empty instance when there is none.
        /// </summary>
        private void AggiornaDatiRedditi(Vociredditi voce, Vociredditiesercizio voceanno, Raccordoredditi raccordo, SaldiContabili saldo)
        {
            //Scelgo che attività prendere a riferimento: se attività 0 non ho movimenti su "attività" altrimenti devo trovare la corrispondente
            Aziendeattivita attivita = new Aziendeattivita();
            if (FunzioniNumeriche.IsNullOrZero(saldo.IdAttivita))
                attivita = ListaAttivita.First();
            else
                attivita = ListaAttivita.First(x => x.Id == saldo.IdAttivita);

            //Trovo i dati annuali delle attività per poter aggiornare le informazioni più avanti
            Aziendeattivitadatiannuali datiannuali = new Aziendeattivitadatiannuali();
            if (attivita != null)
            {
                datiannuali = attivita.ListaEsercizi.FirstOrDefault(x => x.Anno == Esercizio);
                if (datiannuali == null)
                    datiannuali = new Aziendeattivitadatiannuali();
            }

            DatiRedditi datoreddituale = new DatiRedditi();            

            // Rows are looked up by Posizione with IdAttivita always 0. Different entries or rules
            // that share a PosizioneRigoImporto therefore add into one total instead of creating
            // separate rows.
            datoreddituale = DatiRedditi.FirstOrDefault(x => x.IdAttivita == 0 && x.Posizione == voceanno.PosizioneRigoImporto);


            // The row is created before any amount is known, so a rule that yields 0 still leaves
            // a row. One row is enough for CreaRedditi to write a record.
            if (datoreddituale == null)
            {
                datoreddituale = new DatiRedditi();
                datoreddituale.IdAttivita = 0;
                datoreddituale.IdVoce = voce.Id;
                datoreddituale.Posizione = voceanno.PosizioneRigoImporto;
                DatiRedditi.Add(datoreddituale);
            }
            
            // Amount types that are not listed in the switch leave this at 0.
            decimal valoredaaggiornare = 0;

            // Chooses which part of the balance counts. D and A take debit and credit as they are.
            // + and - keep only a positive or a negative Saldo, turning a negative one positive. P
            // and N do the same for Apertura, and S takes Saldo with its sign. Example: a Saldo of
            // -150 gives 150 under -, 0 under + and -150 under S.
            switch (raccordo.TipoImportoPianoconti)
            {               
                case "D":
                    valoredaaggiornare = saldo.Dare;
                    break;
                case "A":
                    valoredaaggiornare = saldo.Avere;
                    break;
                case "+":
                    if (saldo.Saldo > 0)
                        valoredaaggiornare = saldo.Saldo;
                    break;
                case "-":
                    if (saldo.Saldo < 0)
                        valoredaaggiornare = saldo.Saldo * -1;
                    break;
                case "P":
                    if (saldo.Apertura > 0)
                        valoredaaggiornare = saldo.Apertura;
                    break;
                case "N":
                    if (saldo.Apertura < 0)
                        valoredaaggiornare = saldo.Apertura * -1;
                    break;
                case "S":
                    valoredaaggiornare = saldo.Saldo;
                    break;
            }

            // The rule's TipoOperazione decides whether the amount is added or subtracted; any
            // other value leaves the total unchanged. Example: a total of 200 and an amount of 150
            // give 350 with + and 50 with -.
            switch (raccordo.TipoOperazione)
            {
                case "+":
                    datoreddituale.Valore += valoredaaggiornare;
                    break;
                case "-":
                    datoreddituale.Valore -= valoredaaggiornare;
                    break;
            }
        }

        //CREAZIONE RECORD REDDITI
        private void CreaRedditi(string modello, string quadro, Aziendeattivita attivita, Aziendeattivitadatiannuali datiannuali, StreamWriter sw)
        {
            // Writes one fixed-width record for the data just calculated, or nothing when no row
            // was created. attivita and datiannuali are read only in the STS branch; the other
            // models pass null for both.
            if (DatiRedditi.Count() == 0)
                return;

            //Lunghezza del record in base a modello, quadro ed esercizio
            int lunghezza = 0;

            // The record length depends on model, section and Esercizio. Any combination without a
            // case, such as 750 for 2020 and 2021, or a 760 section other than F, leaves lunghezza
            // at 0.
            switch (modello)
            {
                case "740":
                    switch (quadro)
                    {
                        case "E":
                            switch (Esercizio)
                            {
                                case 2015: lunghezza = 757; break;
                                case 2016: lunghezza = 797; break;
                                case 2017: lunghezza = 900; break;
                                case 2018: lunghezza = 905; break;
                                case 2019: lunghezza = 927; break;
                                case 2020: lunghezza = 937; break;
                                case 2021: lunghezza = 937; break;
                                case 2022: lunghezza = 937; break;
                                case 2023: lunghezza = 937; break;
                                case 2024: lunghezza = 997; break;
                            }
                            break;
                        case "F":
                            switch (Esercizio)
                            {
                                case 2015: lunghezza = 1843; break;
                                case 2016: lunghezza = 1842; break;
                                case 2017: lunghezza = 2785; break;
                                case 2018: lunghezza = 2793; break;
                                case 2019: lunghezza = 2949; break;
                                case 2020: lunghezza = 3058; break;
                                case 2021: lunghezza = 3118; break;
                                case 2022: lunghezza = 3148; break;
                                case 2023: lunghezza = 3188; break;
                                case 2024: lunghezza = 3300; break;
                            }
                            break;
                        case "G":
                            switch (Esercizio)
                            {
                                case 2015: lunghezza = 1144; break;
                                case 2016: lunghezza = 1133; break;
                                case 2017: lunghezza = 1797; break;
                                case 2018: lunghezza = 1881; break;
                                case 2019: lunghezza = 2017; break;
                                case 2020: lunghezza = 2087; break;
                                case 2021: lunghezza = 2087; break;
                                case 2022: lunghezza = 2107; break;
                                case 2023: lunghezza = 2127; break;
                                case 2024: lunghezza = 2217; break;
                            }
                            break;
                        // The EC section of model 740 has the same length for every listed year.
                        case "EC":
                            switch (Esercizio)
                            {
                                case 2015:
                                case 2016:
                                case 2017:
                                case 2018:
                                case 2019:
                                case 2020:
                                case 2021:
                                case 2022:
                                case 2023:
                                case 2024:
                                    lunghezza = 773;
                                    break;
                            }
                            break;
                        case "IRAP":
                            switch (Esercizio)
                            {
                                case 2015: lunghezza = 1044; break;
                                case 2016: lunghezza = 855; break;
                                case 2017: lunghezza = 895; break;
                                case 2018: lunghezza = 895; break;
                                case 2019: lunghezza = 965; break;
                                case 2020: lunghezza = 1005; break;
                                case 2021: lunghezza = 1005; break;
                            }
                            break;
                    }
                    break;
                case "750":
                    switch (quadro)
                    {
                        case "E":
                            switch (Esercizio)
                            {
                                case 2015: lunghezza = 775; break;
                                case 2016: lunghezza = 775; break;
                                case 2017: lunghezza = 877; break;
                                case 2018: lunghezza = 883; break;
                                case 2019: lunghezza = 905; break;
                                case 2022: lunghezza = 915; break;
                                case 2023: lunghezza = 925; break;
                            }
                            break;
                        case "F":
                            switch (Esercizio)
                            {
                                case 2015: lunghezza = 2725; break;
                                case 2016: lunghezza = 2715; break;
                                case 2017: lunghezza = 3661; break;
                                case 2018: lunghezza = 3712; break;
                                case 2019: lunghezza = 3840; break;
                                case 2022: lunghezza = 4041; break;
                                case 2023: lunghezza = 4051; break;
                            }
                            break;
                        case "G":
                            switch (Esercizio)
                            {
                                case 2015: lunghezza = 1076; break;
                                case 2016: lunghezza = 1056; break;
                                case 2017: lunghezza = 1807; break;
                                case 2018: lunghezza = 1896; break;
                                case 2019: lunghezza = 2028; break;
                                case 2022: lunghezza = 2088; break;
                                case 2023: lunghezza = 2098; break;
                            }
                            break;
                        case "EC":
                            switch (Esercizio)
                            {
                                case 2015: lunghezza = 841; break;
                                case 2016: lunghezza = 841; break;
                                case 2017: lunghezza = 775; break;
                                case 2018: lunghezza = 841; break;
                                case 2019: lunghezza = 841; break;
                                case 2022: lunghezza = 841; break;
                                case 2023: lunghezza = 841; break;
                            }
                            break;
                        case "IRAP":
                            switch (Esercizio)
                            {
                                case 2015: lunghezza = 1099; break;
                                case 2016: lunghezza = 930; break;
                                case 2017: lunghezza = 970; break;
                                case 2018: lunghezza = 970; break;
                                case 2019: lunghezza = 1020; break;
                                case 2022: lunghezza = 1100; break;
                                case 2023: lunghezza = 1100; break;
                            }
                            break;
                    }
                    break;
                case "760":
                    switch (quadro)
                    {
                        case "F":
                            switch (Esercizio)
                            {
                                case 2017: lunghezza = 6376; break;
                                case 2018: lunghezza = 7229; break;
                                case 2019: lunghezza = 7697; break;
                            }
                            break;
                    }
                    break;
                // STS lengths depend only on the year, because CalcoloDatiSTS passes an empty
                // section.
                case "STS":
                    switch (Esercizio)
                    {
                        case 2015: lunghezza = 1266; break;
                        case 2016: lunghezza = 1266; break;
                        case 2017: lunghezza = 1082; break;
                    }
                    break;
            }

            // Appends a progress line to the CalcoloPassaggio log, for example "Passaggio quadro
            // 750F".
            CalcoloPassaggio = CalcoloPassaggio + "Passaggio quadro " + modello + quadro + Environment.NewLine;

            // The row starts as lunghezza spaces so that every field can be placed at a fixed
            // offset. With a length of 0 it starts empty.
            string riga = string.Concat(Enumerable.Repeat(" ", lunghezza));
            // AggiornaValoriRedditi receives an activity with Id 0, the same 0 under which
            // AggiornaDatiRedditi stores every total. Its result replaces the blank row before the
            // header fields are written.
            riga = AggiornaValoriRedditi(new Aziendeattivita() { Id = 0 }, riga);

            switch (modello)
            {
                case "740":
                    // The header carries the fiscal code and the start and end dates as day, month
                    // and year. The offsets follow one another: day at 21 for 2 characters, month
                    // at 23, year at 25 for 4, then the end date from 29. So the second number
                    // reads as a width and the third as a starting position.
                    riga = FunzioniStringhe.InserimentoValore(riga, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataInizio.Day.ToString("00"), 2, 21);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataInizio.Month.ToString("00"), 2, 23);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataInizio.Year.ToString("0000"), 4, 25);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataFine.Day.ToString("00"), 2, 29);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataFine.Month.ToString("00"), 2, 31);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataFine.Year.ToString("0000"), 4, 33);

                    // Section G also gets a single 0 character, whose position moves with the
                    // year.
                    if (quadro == "G")
                    {
                        switch (Esercizio)
                        {
                            case 2015:
                                riga = FunzioniStringhe.InserimentoValore(riga, "0", 1, 216);
                                break;
                            case 2016:
                                riga = FunzioniStringhe.InserimentoValore(riga, "0", 1, 215);
                                break;
                            case 2017:
                                riga = FunzioniStringhe.InserimentoValore(riga, "0", 1, 195);
                                break;
                            case 2018:
                            case 2019:
                            case 2020:
                            case 2021:
                            case 2022:
                            case 2023:
                            case 2024:
                                riga = FunzioniStringhe.InserimentoValore(riga, "0", 1, 187);
                                break;
                        }
                    }

                    // Each call writes exactly one line to a writer that the caller owns and later
                    // closes.
                    sw.WriteLine(riga);
                    break;
                case "750":
                    // The 750 and 760 headers hold an 11-character fiscal code, so every date
                    // field sits 5 places earlier than in 740: the start day is at 16 instead of
                    // 21.
                    riga = FunzioniStringhe.InserimentoValore(riga, AziendaCorrente.Anagrafica.CodiceFiscale, 11, 4);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataInizio.Day.ToString("00"), 2, 16);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataInizio.Month.ToString("00"), 2, 18);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataInizio.Year.ToString("0000"), 4, 20);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataFine.Day.ToString("00"), 2, 24);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataFine.Month.ToString("00"), 2, 26);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataFine.Year.ToString("0000"), 4, 28);

                    if (quadro == "G")
                    {
                        switch (Esercizio)
                        {
                            case 2015:
                            case 2016:
                            case 2017:
                                riga = FunzioniStringhe.InserimentoValore(riga, "0", 1, 289);
                                break;
                            case 2018:
                            case 2019:
                            case 2022:
                            case 2023:
                                riga = FunzioniStringhe.InserimentoValore(riga, "0", 1, 281);
                                break;
                        }
                    }

                    sw.WriteLine(riga);
                    break;
                case "760":
                    riga = FunzioniStringhe.InserimentoValore(riga, AziendaCorrente.Anagrafica.CodiceFiscale, 11, 4);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataInizio.Day.ToString("00"), 2, 16);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataInizio.Month.ToString("00"), 2, 18);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataInizio.Year.ToString("0000"), 4, 20);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataFine.Day.ToString("00"), 2, 24);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataFine.Month.ToString("00"), 2, 26);
                    riga = FunzioniStringhe.InserimentoValore(riga, DataFine.Year.ToString("0000"), 4, 28);

                    sw.WriteLine(riga);
                    break;
                case "STS":
                    // NumeroAttivita counts the STS records written so far in the file.
                    // CalcoloDatiSTS resets it to 0, and because the early return comes first,
                    // activities without data do not take a number.
                    NumeroAttivita++;

                    riga = FunzioniStringhe.InserimentoValore(riga, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
                    riga = FunzioniStringhe.InserimentoValore(riga, NumeroAttivita.ToString("0"), 1, 39);
                    riga = FunzioniStringhe.InserimentoValore(riga, "01", 2, 41);
                    // The activity's Atecofin2025 code, its model code and the TipoReddito flag
                    // make up the per-activity part of the STS header.
                    riga = FunzioniStringhe.InserimentoValore(riga, attivita.Atecofin2025, 6, 43);
                    riga = FunzioniStringhe.InserimentoValore(riga, "1", 1, 54);

                    //Codice del modello redditi dell'attività
                    int codicemodello = 0;
                    // Maps the activity's yearly return model to a two-digit code. For example,
                    // 750F gives 5, written as 05, and a model that is not listed gives 00.
                    switch (datiannuali.ModelloRedditi)
                    {
                        case "740E": codicemodello = 1; break;
                        case "740F": codicemodello = 2; break;
                        case "740G": codicemodello = 3; break;
                        case "750E": codicemodello = 4; break;
                        case "750F": codicemodello = 5; break;
                        case "750G": codicemodello = 6; break;
                        case "760S": codicemodello = 7; break;
                        case "760E": codicemodello = 8; break;
                        case "760F": codicemodello = 9; break;
                        case "760G": codicemodello = 10; break;
                    }
                    riga = FunzioniStringhe.InserimentoValore(riga, codicemodello.ToString("00"), 2, 55);

                    if (TipoReddito == "I")
                        riga = FunzioniStringhe.InserimentoValore(riga, "0", 1, 57);
                    else
                        riga = FunzioniStringhe.InserimentoValore(riga, "1", 1, 57);

                    sw.WriteLine(riga);
                    break;
            }
        }

        /// <summary>
        /// Produces the 750 file for one section. The file name is 750- plus the section, and
        /// balances are requested with no activity for the period from DataInizio to DataFine.
        /// DatiRedditi is emptied before the calculation so that totals from a previous section do
        /// not carry over into this one.
        /// </summary>
        private void CalcoloDati750(string modello)
        {
            StreamWriter sw = new StreamWriter(NomeDirectory + "\\\\750-" + modello);

            CalcoloPassaggio = CalcoloPassaggio + "Lettura dati" + Environment.NewLine;
            SaldiConti = MovimentiContabili.CalcoloSaldi(null, Esercizio, DataInizio, DataFine, null, null, null, "R", false, true);
            ListaValoriCEE = provider.LeggiValoriCEE(Esercizio);
            DatiRedditi = new ObservableCollection<DatiRedditi>();

            CalcoloPassaggio = CalcoloPassaggio + "Calcolo valori" + Environment.NewLine;
            // The calculation must follow the loading of SaldiConti, ListaValoriCEE and the empty
            // DatiRedditi, because it reads all three.
            CalcoloValoriRedditi("750" + modello);

            // CreaRedditi gets null activity data here, because only its STS branch reads them.
            CreaRedditi("750", modello, null, null, sw);
            // Closing the writer flushes the record to the file.
            sw.Close();
        }

        /// <summary>
        /// Follows the same sequence as CalcoloDati750 for the 760 model. The differences are that
        /// the output file name comes from the section code, and the entries read are those whose
        /// Quadro is 760 plus the section.
        /// </summary>
        private void CalcoloDati760(string modello)
        {
            string nomefile = string.Empty;

            // Each section code maps to bridator own output file name.
            switch (modello)
            {
                case "F":
                    nomefile = "RF-QUA";
                    break;
                case "G":
                    nomefile = "RG-ENTI";
                    break;
                case "E":
                    nomefile = "RE-ENTI";
                    break;
                case "ECS":
                    nomefile = "EC-SOC";
                    break;
                case "ECE":
                    nomefile = "EC-ENTI";
                    break;
                case "IC":
                    nomefile = "IC-SOC";
                    break;
                case "IC2":
                    nomefile = "IC2-SOC";
                    break;
                case "IE":
                    nomefile = "IE-ENTI";
                    break;
            }

            // A section with no case in the switch keeps an empty name, so the path ends at the
            // separator.
            StreamWriter sw = new StreamWriter(NomeDirectory + "\\\\" + nomefile);

            CalcoloPassaggio = CalcoloPassaggio + "Lettura dati" + Environment.NewLine;
            SaldiConti = MovimentiContabili.CalcoloSaldi(null, Esercizio, DataInizio, DataFine, null, null, null, "R", false, true);
            ListaValoriCEE = provider.LeggiValoriCEE(Esercizio);
            DatiRedditi = new ObservableCollection<DatiRedditi>();

            CalcoloPassaggio = CalcoloPassaggio + "Calcolo valori" + Environment.NewLine;
            CalcoloValoriRedditi("760" + modello);

            CreaRedditi("760", modello, null, null, sw);
            sw.Close();
        }

        /// <summary>
        /// Produces the STS file with one record per qualifying activity. Balance-sheet values are
        /// read once for the year. Balances are recomputed inside the loop for each activity, so
        /// SaldiConti holds only the current activity's rows while its values are calculated.
        /// </summary>
        private void CalcoloDatiSTS()
        {
            StreamWriter sw = new StreamWriter(NomeDirectory + "\\\\STS-CONT");

            CalcoloPassaggio = CalcoloPassaggio + "Lettura dati" + Environment.NewLine;
            ListaValoriCEE = provider.LeggiValoriCEE(Esercizio);
            DatiRedditi = new ObservableCollection<DatiRedditi>();

            CalcoloPassaggio = CalcoloPassaggio + "Calcolo valori" + Environment.NewLine;
            NumeroAttivita = 0;

            // Activities are taken in ListaAttivita order, which is also the order of their
            // numbers in the file. Example with Esercizio 2023: an activity that ended in 2022 is
            // skipped, while one that ended in 2023, or has no end date, is kept.
            foreach (Aziendeattivita attivita in ListaAttivita)
            {
                //Escludo le attività cessate prima dell'esercizio
                if (FunzioniNumeriche.IsNullOrZero(attivita.DataFineAttivita) || attivita.DataFineAttivita.Value.Year >= Esercizio)
                {
                    SaldiConti = MovimentiContabili.CalcoloSaldi(attivita.Id, Esercizio, DataInizio, DataFine, null, null, null, "R", false, true);

                    Aziendeattivitadatiannuali datiannuali = attivita.ListaEsercizi.FirstOrDefault(x => x.Anno == Esercizio);

                    // An activity is written only when it has a yearly row for Esercizio with a
                    // ModelloRedditi. That model later sets the model code in the record.
                    if (datiannuali != null && !string.IsNullOrEmpty(datiannuali.ModelloRedditi))
                    {
                        // Emptied for each activity so that each record carries only that
                        // activity's totals.
                        DatiRedditi = new ObservableCollection<DatiRedditi>();
                        CalcoloValoriSTS(attivita, datiannuali);
                        CreaRedditi("STS", string.Empty, attivita, datiannuali, sw);
                    }
                }
            }

            // The writer stays open across all activities and is closed once, after the last
            // record.
            sw.Close();
        }

        /// <summary>
        /// Works like CalcoloValoriRedditi, but with the section fixed to STS and no IRAP check. It
        /// passes the activity id on, so ledger and party balances are limited to that activity.
        /// </summary>
        private void CalcoloValoriSTS(Aziendeattivita attivita, Aziendeattivitadatiannuali datiannuali)
        {
            foreach (Vociredditi voce in ListaVociRedditi.Where(x => x.Quadro == "STS"))
            {
                // Entries without a yearly row for esercizio are skipped.
                Vociredditiesercizio voceanno = voce.ListaEsercizi.FirstOrDefault(x => x.Esercizio == esercizio);

                if (voceanno != null)
                    CalcoloVoceRedditi(voce, voceanno, attivita.Id);
            }
        }
    }
}
