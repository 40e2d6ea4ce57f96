/*
 * Helper routines for the registry of people and companies: resolving town codes against the lists
 * cached in RicercaComuneProvider, building, validating and decoding the Italian codice fiscale,
 * checking the 11-digit Partita IVA, validating a customer/supplier record before it is saved,
 * checking card numbers, and assembling address text for prints. Most checks report problems
 * through WPF MessageBox dialogs; Validita is the silent variant used inside the other checks.
 * ControlloClifor ties them together. It uses PersonaFisica to pick the rule set and then calls
 * Validita, which in turn relies on DescrizioneComune and formacarattere. Access rows and document
 * files are read through LibreriaSystemContext and the shared folder named in InfoGlobali.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Static container with no state of its own; it relies on the static lists of
    /// RicercaComuneProvider and the settings held in InfoGlobali.
    /// </summary>
    public static class Varie
    {

        /// <summary>
        /// Looks up the cadastral code in ListaComuniNascita and returns the town name. When the
        /// town's province is found and its Id is not 0, the province's CodiceAuto is added in
        /// brackets, giving text like "NAME (XX)". An unknown code yields null, which Validita and
        /// ControlloValidita treat as the sign that the town does not exist.
        /// </summary>
        public static string? DescrizioneComune(string Codice)
        {
            // Stays null unless a town matches, so callers can tell an unknown code from a known
            // one.
            string? descrizionecomune=null;
            // Codes are compared exactly, so the caller must pass the code in the same case as the
            // stored one.
            Comuni? ComuneLetto = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == Codice);
            if (ComuneLetto != null)
            {
                descrizionecomune = ComuneLetto.Descrizione;
                // The province is matched by IdProvincia; when none matches, the bare town name is
                // returned.
                Province? ProvinciaLetta = RicercaComuneProvider.ListaProvince.FirstOrDefault(x => x.Id == ComuneLetto.IdProvincia);
                if (ProvinciaLetta != null)
                {
                    // A province record with Id 0 adds no bracketed suffix.
                    if (ProvinciaLetta.Id != 0) { descrizionecomune = descrizionecomune + " (" + ProvinciaLetta.CodiceAuto +")"; }
                }
            }
            return descrizionecomune;
        }

        /// <summary>
        /// Returns the town's postal code as five digits with leading zeros, so 100 becomes
        /// "00100". A stored code of 0 gives an empty string. A code not found in
        /// ListaComuniNascita leaves res null, and null is what is returned.
        /// </summary>
        public static string CapComune(string Codice)
        {
            string? res = null;
            Comuni? ComuneLetto = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == Codice);
            if (ComuneLetto != null)
            {
                res = ComuneLetto.Cap.ToString("00000");
            }
            // Reached with "00000" only when the stored Cap is 0.
            if (res == "00000") res = string.Empty;
            return res;
        }


        /// <summary>
        /// Returns true only for the subject types "01", "02", "04", "07" and "09". Any other
        /// value, including null, falls to default and yields false. ControlloClifor uses this to
        /// choose between the surname/name checks and the Partita IVA checks.
        /// </summary>
        public static bool PersonaFisica(string tipo)
        {
            bool result = false;
            switch (tipo)
            {
                case "01":
                case "02":
                case "04":
                case "07":
                case "09": result = true; break;
                default: break;
            }
            return result;
        }
        /// <summary>
        /// Reconciles a typed postal code with the one CapComune gives for the town code in comune.
        /// If both are non-empty and differ, the user is asked whether to change it: answering No
        /// keeps the typed value, and Yes returns the town's code. When the town has no postal
        /// code, the typed value is kept. Example: typed "00100", town code "00118", answer Yes
        /// gives "00118".
        /// </summary>
        public static string ControlloCap(string Cap, string comune)
        {
            string? Codice = CapComune(comune);
            if (Cap != "" && Codice != "" && Cap != Codice)
            {
                if (MessageBox.Show("Vuoi cambiare il Cap?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return Cap;
            }
            // Covers a town stored with Cap 0, for which CapComune returns an empty string.
            if (Codice == "")
                Codice = Cap;
            return Codice;
        }

        /// <summary>
        /// Only warns. A duplicate reported by GestioneAnagraficaProvider.VerificaCodiceFiscale,
        /// with idescluso passed along, raises an information box, but nothing is returned, so the
        /// caller is never stopped. Empty or null input is skipped without a query.
        /// </summary>
        internal static void ControlloDuplicatoCodiceFiscale(string codicefiscale, int idescluso)
        {
            if (string.IsNullOrEmpty(codicefiscale))
                return;
            if (GestioneAnagraficaProvider.VerificaCodiceFiscale(codicefiscale, idescluso))
                MessageBox.Show("Codice fiscale già presente in archivio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Same pattern as ControlloDuplicatoCodiceFiscale for the Partita IVA, through
        /// VerificaPartitaIva; it is also only informative.
        /// </summary>
        internal static void ControlloDuplicatoPartitaIva(string partitaiva, int idescluso)
        {
            if (string.IsNullOrEmpty(partitaiva))
                return;
            if (GestioneAnagraficaProvider.VerificaPartitaIva(partitaiva, idescluso))
                MessageBox.Show("Partita IVA già presente in archivio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Codice fiscale routines. Formazione builds a 16-character code from personal data, and
        /// formacarattere computes its last check letter. ControlloValidita and Validita check
        /// 16-character codes and 11-digit numbers, the second without dialogs. RicavaValori reads
        /// birth date, sex and town back out of a code. The private sMesi string holds one letter
        /// per month, indexed from 0 for January, and each local caratterino string maps the
        /// letters L, M, N, P, Q, R, S, T, U, V back to the digits 0 to 9 by their position.
        /// </summary>
        public sealed class CodiceFiscale
        {
            // Codice fiscale
            private const string sMesi = "ABCDEHLMPRST";
            /// <summary>
            /// Caption shared by every error box ControlloValidita shows, except "Comune
            /// inesistente", which is shown without one.
            /// </summary>
            private const string titoloErrori = "Controllo Codice Fiscale/Partita IVA";

            /// <summary>
            /// Value used by formacarattere for characters at odd indexes (1, 3 … 13). Letters map
            /// to their alphabet position counted from 0 and digits map to their own value, so "C"
            /// and "2" both give 2. The table is rebuilt on every call. A key not in it, such as a
            /// lowercase letter, makes the indexer return null and the unboxing cast throw, so
            /// callers upper-case first.
            /// </summary>
            public static int checkpari(string carattere)
            {
                System.Collections.Hashtable ht = new System.Collections.Hashtable();
                ht.Add("A", 0);
                ht.Add("B", 1);
                ht.Add("C", 2);
                ht.Add("D", 3);
                ht.Add("E", 4);
                ht.Add("F", 5);
                ht.Add("G", 6);
                ht.Add("H", 7);
                ht.Add("I", 8);
                ht.Add("J", 9);
                ht.Add("K", 10);
                ht.Add("L", 11);
                ht.Add("M", 12);
                ht.Add("N", 13);
                ht.Add("O", 14);
                ht.Add("P", 15);
                ht.Add("Q", 16);
                ht.Add("R", 17);
                ht.Add("S", 18);
                ht.Add("T", 19);
                ht.Add("U", 20);
                ht.Add("V", 21);
                ht.Add("W", 22);
                ht.Add("X", 23);
                ht.Add("Y", 24);
                ht.Add("Z", 25);
                ht.Add("0", 0);
                ht.Add("1", 1);
                ht.Add("2", 2);
                ht.Add("3", 3);
                ht.Add("4", 4);
                ht.Add("5", 5);
                ht.Add("6", 6);
                ht.Add("7", 7);
                ht.Add("8", 8);
                ht.Add("9", 9);
                return (int)ht[carattere];
            }

            /// <summary>
            /// Companion table used by formacarattere for characters at even indexes (0, 2 … 14).
            /// It has the same keys as checkpari, and each digit shares the value of the letter in
            /// the same position (0 with A, 1 with B, and so on). The same rebuild-per-call and
            /// missing-key behaviour apply.
            /// </summary>
            public static int checkdispari(string carattere)
            {
                System.Collections.Hashtable ht = new System.Collections.Hashtable();
                ht.Add("A", 1);
                ht.Add("B", 0);
                ht.Add("C", 5);
                ht.Add("D", 7);
                ht.Add("E", 9);
                ht.Add("F", 13);
                ht.Add("G", 15);
                ht.Add("H", 17);
                ht.Add("I", 19);
                ht.Add("J", 21);
                ht.Add("K", 2);
                ht.Add("L", 4);
                ht.Add("M", 18);
                ht.Add("N", 20);
                ht.Add("O", 11);
                ht.Add("P", 3);
                ht.Add("Q", 6);
                ht.Add("R", 8);
                ht.Add("S", 12);
                ht.Add("T", 14);
                ht.Add("U", 16);
                ht.Add("V", 10);
                ht.Add("W", 22);
                ht.Add("X", 25);
                ht.Add("Y", 24);
                ht.Add("Z", 23);
                ht.Add("0", 1);
                ht.Add("1", 0);
                ht.Add("2", 5);
                ht.Add("3", 7);
                ht.Add("4", 9);
                ht.Add("5", 13);
                ht.Add("6", 15);
                ht.Add("7", 17);
                ht.Add("8", 19);
                ht.Add("9", 21);
                return (int)ht[carattere];
            }
            /// <summary>
            /// Restituisce il codice fiscale
            /// </summary>
            /// <param name="cognome"></param>
            /// <param name="nome"></param>
            /// <param name="sesso"></param>
            /// <param name="datanascita"></param>
            /// <param name="comune"></param>
            /// <returns></returns>
            public static string Formazione(string cognome, string nome, string sesso, DateTime datanascita, string comune)
            {
                // Builds the code in this order: three surname letters, three name letters, two
                // year digits, a month letter, two day digits, the town code passed in comune,
                // then the check letter. So comune must already be the 4-character code for the
                // result to be 16 long. Upper-casing first matters because separa only recognises
                // upper-case vowels and the check tables only hold upper-case keys. An empty sesso
                // makes Substring throw.
                string codicefiscale = string.Empty;
                cognome = cognome.ToUpper();
                nome = nome.ToUpper();
                // Only the first character of sesso is kept, so "F" and "Femmina" both select the
                // female day offset below.
                sesso = sesso.Substring(0, 1).ToUpper();
                comune = comune.ToUpper();
                string consonanti;
                string vocali;
                // Surname part: the first three consonants, with vowels filling up in order when
                // there are fewer, and then X. For example, "ROSSI" gives "RSS", while "FO" gives
                // "F", then "FO", then "FOX".
                separa(cognome,out consonanti,out vocali);
                codicefiscale = (consonanti.Length <= 3 ? consonanti : consonanti.Substring(0, 3));
                if (codicefiscale.Length < 3)
                {
                    // aggiunge le vocali
                    codicefiscale = codicefiscale + vocali;
                    codicefiscale = (codicefiscale.Length <= 3 ? codicefiscale : codicefiscale.Substring(0, 3));
                }
                if (codicefiscale.Length < 3)
                {
                    // aggiunge gli X
                    codicefiscale = codicefiscale.PadRight(3, 'X');
                }
                separa(nome, out consonanti, out vocali);
                // With more than three name consonants, the 1st, 3rd and 4th are taken, so
                // "GIANFRANCO" (G N F R N C) gives "GFR". With three or fewer, all are taken. For
                // example, after "RSS" the name "MARIO" adds "MR", and the vowel step below then
                // adds "A", giving "RSSMRA".
                if (consonanti.Length > 3)
                {
                    codicefiscale = codicefiscale + consonanti.Substring(0, 1) + consonanti.Substring(2, 1) + consonanti.Substring(3, 1);
                }
                else
                {
                    codicefiscale = codicefiscale + consonanti.Substring(0, consonanti.Length);
                }
                // The limit is 6 because the surname part already holds three characters; vowels,
                // then X, fill the name part.
                if (codicefiscale.Length < 6)
                {
                    // aggiunge le vocali
                    codicefiscale = codicefiscale + vocali;
                    codicefiscale = (codicefiscale.Length <= 6 ? codicefiscale : codicefiscale.Substring(0, 6));
                }
                if (codicefiscale.Length < 6)
                {
                    // aggiunge gli X
                    codicefiscale = codicefiscale.PadRight(6, 'X');
                }
                // Two-digit year, so 1985 and 2085 both give 85; the century is guessed again when
                // the code is read.
                var anno = datanascita.Year % 100;
                var giorno = datanascita.Day;
                // Women get 40 added to the day, so the 5th of a month becomes "45";
                // ControlloValidita and RicavaValori subtract it back.
                if (sesso== "F")
                    giorno += 40;
                codicefiscale += anno.ToString("00");
                // sMesi has one letter per month in order, so Month - 1 picks January's letter at
                // index 0.
                codicefiscale += sMesi.Substring(datanascita.Month - 1, 1);
                // Always two digits: 01 to 31 for men, 41 to 71 for women.
                codicefiscale += giorno.ToString("00");
                codicefiscale += comune;
                // formacarattere reads only the first 15 characters, which at this point is the
                // whole string.
                codicefiscale += formacarattere(codicefiscale);
                return codicefiscale;
            }

            /// <summary>
            /// Splits a name into its letters, keeping their order. Upper-case A, E, I, O and U go
            /// to vocali, and every other letter goes to consonanti. Characters that are not
            /// letters, such as spaces or apostrophes, are dropped, so "DE LUCA" yields consonants
            /// "DLC" and vowels "EUA".
            /// </summary>
            private static void separa(string nomsep, out string consonanti, out string vocali)
            {
                consonanti = "";
                vocali = "";
                for (int cerca = 0; cerca < nomsep.Length; cerca++)
                {
                    string app = nomsep.Substring(cerca, 1);
                    if (char.IsLetter(app[0]))
                    {
                        switch (app)
                        {
                            case "A":
                            case "E":
                            case "I":
                            case "O":
                            case "U":
                                vocali = vocali + nomsep.Substring(cerca, 1);
                                break;
                            default:
                                consonanti = consonanti + nomsep.Substring(cerca, 1);
                                break;
                        }
                    }
                }
            }

            /// <summary>
            /// Interactive check of a 16-character personal code or an 11-digit number. The first
            /// problem found is shown in a message box and false is returned; true means every
            /// check passed. Input is upper-cased first, so lowercase codes are accepted, and any
            /// other length is rejected with "Lunghezza errata". Validita runs the same checks
            /// without dialogs, so a rule changed in one has to be changed in the other to keep
            /// them in agreement.
            /// </summary>
            public static bool ControlloValidita(string codicefiscale)
            {
                codicefiscale = codicefiscale.ToUpper();
                string caratterino = "LMNPQRSTUV";
                // riassunto delle lunghezze
                // codfis PERSONE FISICHE 16 caratteri
                // codfis PERSONE GIURIDICHE 11 caratteri
                // se codfis non adeguato uscita
                switch (codicefiscale.Length)
                {
                    // 16 characters: letters at 0-5 and letters or digits at 6-15. The year is at
                    // 6-7, the month letter at 8, the day at 9-10, the town at 11-14 and the check
                    // letter at 15. Date digits may be written as letters found in caratterino,
                    // each standing for its index there.
                    case 16:
                        // mi aspetto il cognome e il nome
                        // da 0 a 5
                        for (int i = 0; i < 6; i++)
                        {
                            if (!char.IsLetter(codicefiscale, i))
                            {
                                MessageBox.Show("Tipi di carattere errati", titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                                return false;
                            }
                        }
                        // mi aspetto l'anno di nascita anche con i number
                        // da 6 a 7
                        for (int i = 6; i < 16; i++)
                        {
                            if (!char.IsLetterOrDigit(codicefiscale, i))
                            {
                                MessageBox.Show("Tipi di carattere errati", titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                                return false;
                            }
                        }
                        // The month letter must appear in sMesi; its index plus one gives the
                        // month, which DaysInMonth needs later.
                        string carattere = codicefiscale.Substring(8, 1);
                        int indice = sMesi.IndexOf(carattere);
                        if (indice < 0)
                        {
                            MessageBox.Show("Mese errato", titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                            return false;
                        }
                        int mese = sMesi.IndexOf(carattere) + 1;
                        // Each letter found in caratterino is replaced by its index, so "4M"
                        // becomes "41". Replace changes every occurrence, so in "LL" both become 0
                        // on the first pass, and the second pass then sees a digit.
                        string coppia1 = codicefiscale.Substring(9, 2);
                        // vuoi sostituire caratterino con caratteri
                        for (int i = 0; i < 2; i++)
                        {
                            carattere = coppia1.Substring(i, 1);
                            int pos = caratterino.IndexOf(carattere);
                            if (pos >= 0)
                                coppia1 = coppia1.Replace(carattere, Convert.ToString(pos));
                            else
                            {
                                if (!char.IsDigit(carattere, 0))
                                {
                                    MessageBox.Show("Giorno errato", titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                                    return false;
                                }
                            }
                        }
                        // Days above 40 are brought back into 1..31 before the range check, so
                        // "45" becomes 5. "00", "32" to "40" and values above 71 fail.
                        var giorno = int.Parse(coppia1);
                        if (giorno > 40)
                            giorno -= 40;
                        if (giorno < 1 || giorno > 31)
                        {
                            MessageBox.Show("Giorno errato", titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                            return false;
                        }
                        // The year digits are decoded the same way as the day.
                        string coppia2 = codicefiscale.Substring(6, 2);
                        // vuoi sostituire caratterino con caratteri
                        for (int i = 0; i < 2; i++)
                        {
                            carattere = coppia2.Substring(i, 1);
                            int pos = caratterino.IndexOf(carattere);
                            if (pos >= 0)
                                coppia2 = coppia2.Replace(carattere, Convert.ToString(pos));
                            else
                            {
                                if (!char.IsDigit(carattere, 0))
                                {
                                    MessageBox.Show("Anno errato", titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                                    return false;
                                }
                            }
                        }
                        // The century is guessed. 2000 is added, and if that lies after the
                        // current year, 100 is taken away, so "85" gives 2085 and then 1985. A
                        // two-digit year not later than the current one stays in the 2000s. The
                        // year serves only to check the day count, so 29 in February passes only
                        // when the guessed year is a leap year.
                        var anno = int.Parse(coppia2) + 2000;
                        if (anno > DateTime.Now.Year)
                            anno -= 100;
                        if (giorno > DateTime.DaysInMonth(anno, mese))
                        {
                            MessageBox.Show("Data errata", titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                            return false;
                        }
                        // Only the last three characters of the town code are decoded, and the
                        // first stays as written, so "A1LM" becomes "A101". Unlike the date pairs,
                        // each position is rebuilt on its own. The result must then exist in
                        // ListaComuniNascita via DescrizioneComune.
                        string comune = codicefiscale.Substring(11, 4);
                        // vuoi sostituire caratterino con caratteri
                        for (int i = 1; i < 4; i++)
                        {
                            carattere = comune.Substring(i, 1);
                            int pos = caratterino.IndexOf(carattere);
                            if (pos >= 0)
                                comune = comune.Substring(0, i) + Convert.ToString(pos) + comune.Substring(i + 1);
                            else
                            {
                                if (!char.IsDigit(carattere, 0))
                                {
                                    MessageBox.Show("Comune errato", titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                                    return false;
                                }
                            }
                        }
                        var descrizione = Varie.DescrizioneComune(comune);
                        if (descrizione == null)
                        {
                            MessageBox.Show("Comune inesistente");
                            return false;
                        }
                        // The check letter is recomputed from the first 15 characters and, when it
                        // differs, shown to the user so the expected letter is visible.
                        carattere = formacarattere(codicefiscale);
                        if (codicefiscale.Substring(15, 1) != carattere)
                        {
                            MessageBox.Show("Il carattere di controllo è " + carattere, titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                            return false;
                        }
                        return true;
                    // 11 digits. Digits at even indexes 0-8 are added as they are. Digits at odd
                    // indexes 1-9 are doubled, with 9 taken off results above 9. The digit at
                    // index 10 must equal (10 - total mod 10) mod 10. Example "12345678903":
                    // 1+3+5+7+9 = 25 and 4+8+3+7+0 = 22, for a total of 47; 47 mod 10 = 7 and 10 -
                    // 7 = 3, which matches the last digit.
                    case 11:
                        for (int i = 0; i < 11; i++)
                        {
                            if (!char.IsDigit(codicefiscale, i))
                            {
                                MessageBox.Show("Tipi di carattere errati", titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                                return false;
                            }
                        }
                        int num;
                        int tot = 0;
                        // parte pari
                        for (int i = 0; i < 9; i = i + 2)
                        {
                            // Convert.ToInt16 turns each single-digit string into its value; only
                            // digits reach here after the loop above.
                            num = Convert.ToInt16(codicefiscale.Substring(i, 1));
                            tot = tot + num;
                        }
                        // parte dispari
                        for (int i = 1; i < 11; i = i + 2)
                        {
                            num = Convert.ToInt16(codicefiscale.Substring(i, 1)) * 2;
                            if (num > 9)
                                num = num - 9;
                            tot = tot + num;
                        }
                        // A total that is already a multiple of 10 gives check digit 0 rather than
                        // 10.
                        tot = tot % 10;
                        if (tot != 0)
                            tot = 10 - tot;
                        carattere = Convert.ToString(tot);
                        if (codicefiscale.Substring(10, 1) != carattere)
                        {
                            MessageBox.Show("Il carattere di controllo è " + carattere, titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                            return false;
                        }
                        return true;
                    default:
                        MessageBox.Show("Lunghezza errata", titoloErrori, MessageBoxButton.OK, MessageBoxImage.Error);
                        // Falls out of the switch to the final return false.
                        break;
                }
                return false;
            }

            /// <summary>
            /// Same rules as ControlloValidita, with the same positions, letter decoding and
            /// century guess, but it never shows a dialog. Each failing step returns false, and any
            /// other length falls through to false. ControlloClifor uses it for both the Partita
            /// IVA and the codice fiscale, so either field passes in the 11-digit or the
            /// 16-character form.
            /// </summary>
            public static bool Validita(string codicefiscale)
            {
                codicefiscale = codicefiscale.ToUpper();
                string caratterino = "LMNPQRSTUV";
                int num;
                int tot = 0;
                string carattere;
                // riassunto delle lunghezze
                // codfis PERSONE FISICHE 16 caratteri
                // codfis PERSONE GIURIDICHE 11 caratteri
                // se codfis non adeguato uscita
                switch (codicefiscale.Length)
                {
                    case 16:
                        // mi aspetto il cognome e il nome
                        // da 0 a 5
                        for (int i = 0; i < 6; i++)
                        {
                            if (!char.IsLetter(codicefiscale, i))
                                return false;
                        }
                        // mi aspetto l'anno di nascita anche con i numeri
                        // da 6 a 7
                        for (int i = 6; i < 16; i++)
                        {
                            if (!char.IsLetterOrDigit(codicefiscale, i))
                                return false;
                        }
                        carattere = codicefiscale.Substring(8, 1);
                        int indice = sMesi.IndexOf(carattere);
                        if (indice < 0)
                            return false;
                        int mese = sMesi.IndexOf(carattere) + 1;
                        string coppia1 = codicefiscale.Substring(9, 2);
                        // vuoi sostituire caratterino con caratteri
                        for (int i = 0; i < 2; i++)
                        {
                            carattere = coppia1.Substring(i, 1);
                            int pos = caratterino.IndexOf(carattere);
                            if (pos >= 0)
                                coppia1 = coppia1.Replace(carattere, Convert.ToString(pos));
                            else
                            {
                                if (!(char.IsDigit(carattere, 0)))
                                    return false;
                            }
                        }
                        var giorno = int.Parse(coppia1);
                        if (giorno > 40)
                            giorno -= 40;
                        if ((giorno < 1) || (giorno > 31))
                            return false;
                        string coppia2 = codicefiscale.Substring(6, 2);
                        // vuoi sostituire caratterino con caratteri
                        for (int i = 0; i < 2; i++)
                        {
                            carattere = coppia2.Substring(i, 1);
                            int pos = caratterino.IndexOf(carattere);
                            if (pos >= 0)
                                coppia2 = coppia2.Replace(carattere, Convert.ToString(pos));
                            else
                            {
                                if (!(char.IsDigit(carattere, 0)))
                                    return false;
                            }
                        }
                        var anno = int.Parse(coppia2) + 2000;
                        if (anno > DateTime.Now.Year)
                            anno -= 100;
                        if (giorno > DateTime.DaysInMonth(anno, mese))
                            return false;
                        string comune = codicefiscale.Substring(11, 4);
                        // vuoi sostituire caratterino con caratteri
                        for (int i = 1; i < 4; i++)
                        {
                            carattere = comune.Substring(i, 1);
                            int pos = caratterino.IndexOf(carattere);
                            if (pos >= 0)
                                comune = comune.Substring(0, i) + Convert.ToString(pos) + comune.Substring(i + 1);
                            else
                            {
                                if (!(char.IsDigit(carattere, 0)))
                                    return false;
                            }
                        }
                        // A town code unknown to DescrizioneComune makes the code invalid, so the
                        // result depends on the contents of ListaComuniNascita.
                        var descrizione = Varie.DescrizioneComune(comune);
                        if (descrizione == null)
                            return false;
                        carattere = formacarattere(codicefiscale);
                        if (codicefiscale.Substring(15, 1) != carattere)
                            return false;
                        return true;
                    case 11:
                        for (int i = 0; i < 11; i++)
                        {
                            if (!(char.IsDigit(codicefiscale, i)))
                                return false;
                        }
                        // parte pari
                        for (int i = 0; i < 9; i = i + 2)
                        {
                            num = Convert.ToInt16(codicefiscale.Substring(i, 1));
                            tot = tot + num;
                        }
                        // parte dispari
                        for (int i = 1; i < 11; i = i + 2)
                        {
                            num = Convert.ToInt16(codicefiscale.Substring(i, 1)) * 2;
                            if (num > 9)
                                num = num - 9;
                            tot = tot + num;
                        }
                        tot = tot % 10;
                        if (tot != 0)
                            tot = 10 - tot;
                        carattere = Convert.ToString(tot);
                        if (codicefiscale.Substring(10, 1) != carattere)
                            return false;
                        return true;
                }
                return false;
            }
            /// <summary>
            /// Computes the check letter from characters 0 to 14. The first loop adds checkpari
            /// values for indexes 1, 3 … 13, the second adds checkdispari values for indexes 0, 2 …
            /// 14, and the sum modulo 26 becomes a letter. A sum of 52 gives 0 and "A"; 77 gives 25
            /// and "Z". The input needs at least 15 characters, all digits or upper-case letters.
            /// </summary>
            public static string formacarattere(string codicefiscale)
            {
                string carattere = "";
                int carattereCodSub = 0;
                // pari
                for (int i = 1; i < 14 + 1; i = i + 2)
                {
                    carattere = codicefiscale.Substring(i, 1);
                    int num = Varie.CodiceFiscale.checkpari(carattere);
                    carattereCodSub = carattereCodSub + num;
                }
                // dispari
                for (int i = 0; i < 14 + 1; i = i + 2)
                {
                    carattere = codicefiscale.Substring(i, 1);
                    int num = Varie.CodiceFiscale.checkdispari(carattere);
                    carattereCodSub = carattereCodSub + num;
                }
                carattereCodSub = carattereCodSub % 26;
                // 65 is the character code of "A", so the results 0..25 map to "A".."Z".
                carattere = ((char)(carattereCodSub + 65)).ToString();
                return carattere;
            }

            /// <summary>
            /// Decodes a code without checking it, returning birth date, sex, town code and town
            /// description. Positions and letter decoding match ControlloValidita, and the sex is
            /// "M" unless the day is above 40. The code is expected to have passed Validita. A
            /// month letter outside sMesi gives month 0, a leftover non-digit makes int.Parse
            /// throw, and an impossible date makes the DateTime constructor throw.
            /// </summary>
            public static void RicavaValori(string codfis, out System.DateTime datanascita, out string sesso, out string comunenascita, out string descrizionecomunenascita)
            {
                codfis = codfis.ToUpper();
                string caratterino = "LMNPQRSTUV";
                string carattere = string.Empty;
                {
                    // Default, switched to "F" only when 40 was added to the day.
                    sesso = "M";
                    // vuoi mese
                    carattere = codfis.Substring(8, 1);
                    int mese = sMesi.IndexOf(carattere) + 1;
                    // vuoi giorno e sesso
                    string coppia1 = codfis.Substring(9, 2);
                    // vuoi sostituire caratterino con caratteri
                    for (int i = 0; i < 2; i++)
                    {
                        carattere = coppia1.Substring(i, 1);
                        int pos = caratterino.IndexOf(carattere);
                        if (pos >= 0)
                            coppia1 = coppia1.Replace(carattere, Convert.ToString(pos));
                    }
                    var giorno = int.Parse(coppia1);
                    if (giorno > 40)
                    {
                        giorno = giorno - 40;
                        sesso = "F";
                    }
                    // vuoi anno
                    string coppia2 = codfis.Substring(6, 2);
                    // vuoi sostituire caratterino con caratteri
                    for (int i = 0; i < 2; i++)
                    {
                        carattere = coppia2.Substring(i, 1);
                        int pos = caratterino.IndexOf(carattere);
                        if (pos >= 0)
                            coppia2 = coppia2.Replace(carattere, Convert.ToString(pos));
                    }
                    var anno = int.Parse(coppia2) + 2000;
                    // Same century guess as ControlloValidita, relative to the current year.
                    if (anno > DateTime.Now.Year)
                        anno -= 100;
                    // vuoi comune
                    comunenascita = codfis.Substring(11, 4);
                    // vuoi sostituire caratterino con caratteri
                    for (int i = 1; i < 4; i++)
                    {
                        carattere = comunenascita.Substring(i, 1);
                        int pos = caratterino.IndexOf(carattere);
                        if (pos >= 0)
                            comunenascita = comunenascita.Substring(0, i) + Convert.ToString(pos) + comunenascita.Substring(i + 1);
                    }
                    // Null when the decoded town is not in ListaComuniNascita; the record then
                    // gets a null description.
                    descrizionecomunenascita = Varie.DescrizioneComune(comunenascita);
                    datanascita = new DateTime(anno, mese, giorno);
                }
            }
            /// <summary>
            /// Copies the decoded values into the record, replacing bridator birth date, sex and town
            /// fields.
            /// </summary>
            public static void RicavaValori(string codicefiscale, Anagrafica Anagrafica)
            {
                // The default date is overwritten by the out parameter. An exception during
                // decoding escapes before any field is set, so the record is either fully updated
                // or left as it was.
                DateTime datanascita = default(DateTime);
                string sesso;
                string comunenascita;
                string descrizionecomunenascita;
                RicavaValori(codicefiscale, out datanascita, out sesso, out comunenascita, out descrizionecomunenascita);
                Anagrafica.DataNascita = datanascita;
                Anagrafica.Sesso = sesso;
                Anagrafica.LuogoNascita = comunenascita;
                Anagrafica.DescrizioneLuogoNascita = descrizionecomunenascita;
            }
        }

        /// <summary>
        /// Tells whether one customer or supplier matches the filters in FiltriClifor. Every filter
        /// that is set, meaning non-empty text or a non-null id, must equal the given value. Unset
        /// filters are ignored, so an empty filter matches everything. All tests run, and any
        /// mismatch turns the result false. The agent filter applies only when IdAgente is set and
        /// listaclienti is given; it then requires idclifor to appear in that list.
        /// </summary>
        public static bool ControlloFiltriClifor(FiltroClientiFornitori FiltriClifor, string zona, string nazione, short? idregione, short? idprovincia, int? idsettoreattivita, int idclifor, ObservableCollection<Agenticlifor>? listaclienti)
        {
            bool result = true;
            if (!string.IsNullOrEmpty(FiltriClifor.Zona))
            {
                if (FiltriClifor.Zona != zona) result = false;
            }
            if (!string.IsNullOrEmpty(FiltriClifor.Nazione))
            {
                if (FiltriClifor.Nazione != nazione) result = false;
            }
            if (FiltriClifor.IdRegione != null)
            {
                // Both sides are cast to int? for the comparison; since the filter is non-null
                // here, a null idregione counts as a mismatch.
                if ((int?)FiltriClifor.IdRegione != (int?)idregione) result = false;
            }
            if (FiltriClifor.IdProvincia != null)
            {
                if ((int?)FiltriClifor.IdProvincia != (int?)idprovincia) result = false;
            }
            if (FiltriClifor.IdSettoreAttivita != null)
            {
                if ((int?)FiltriClifor.IdSettoreAttivita != (int?)idsettoreattivita) result = false;
            }
            if (FiltriClifor.IdAgente != null && listaclienti!=null)
            {
                // Matches when at least one entry of listaclienti has IdClifor equal to idclifor.
                if (listaclienti.Where(x => (int?)x.IdClifor == idclifor).Count() == 0) result = false;
            }
            return result;
        }

        /// <summary>
        /// Validates a customer/supplier record before it is stored. Checks run in a fixed order,
        /// and the first blocking failure shows an error and returns false. The last three checks
        /// only warn, so the method can still return true after showing them. Town codes starting
        /// with "Z" are exempt from several rules; GetAnagrafica gives such towns their own ISO
        /// code instead of "IT".
        /// </summary>
        public static Boolean ControlloClifor(Anagrafica anagrafica)
        {
            bool result = true;
            // For the types PersonaFisica accepts, surname and name are required. For other types
            // with a town code not starting with "Z", a record with a codice fiscale but no
            // Partita IVA is refused. The exception is a codice fiscale of 11 characters beginning
            // with 8 or 9.
            if (PersonaFisica(anagrafica.TipoSoggetto))
            {
                if (string.IsNullOrEmpty(anagrafica.Cognome))
                {
                    MessageBox.Show("Manca cognome", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
                if (string.IsNullOrEmpty(anagrafica.Nome))
                {
                    MessageBox.Show("Manca nome", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }
            else
            {
                if (!string.IsNullOrEmpty(anagrafica.ComuneLegale) && !anagrafica.ComuneLegale.StartsWith("Z"))
                {
                    if (string.IsNullOrEmpty(anagrafica.PartitaIva) && !string.IsNullOrEmpty(anagrafica.CodiceFiscale) && !(anagrafica.CodiceFiscale.Length == 11 && (anagrafica.CodiceFiscale.StartsWith("8") || anagrafica.CodiceFiscale.StartsWith("9"))))
                    {
                        MessageBox.Show("Persona giuridica senza Partita IVA", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return false;
                    }
                }
            }
            // Looked up in ListaComuni, not in the ListaComuniNascita used by the other town
            // helpers here.
            Comuni? ComuneLetto = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagrafica.ComuneLegale);
            // A town code not found in ListaComuni blocks the save unless the Partita IVA is
            // exactly "99999999999"; an empty Partita IVA does not excuse it.
            if (ComuneLetto == null && ((!string.IsNullOrEmpty(anagrafica.PartitaIva) && anagrafica.PartitaIva != "99999999999") || string.IsNullOrEmpty(anagrafica.PartitaIva)))
            {
                MessageBox.Show("Manca comune legale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            else if (ComuneLetto != null && anagrafica.ComuneLegale == "Z000")
            {
                // "Z000" is refused even though ListaComuni contains it.
                MessageBox.Show("Comune legale errato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            else if (string.IsNullOrEmpty(anagrafica.PartitaIva) && string.IsNullOrEmpty(anagrafica.CodiceFiscale) && ((anagrafica.ComuneLegale != null && !anagrafica.ComuneLegale.StartsWith("Z")) || anagrafica.ComuneLegale == null))
            {
                // Reached only with a known town. A record with neither a Partita IVA nor a codice
                // fiscale is refused unless its town code starts with "Z".
                MessageBox.Show("Manca partita IVA e/o codice fiscale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            else if (string.IsNullOrEmpty(anagrafica.IndirizzoLegale))
            {
                // An empty legal street address blocks the save.
                MessageBox.Show("Manca indirizzo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            // The Partita IVA is checked with Validita only for towns not starting with "Z", while
            // the codice fiscale below is checked for every town.
            if (!string.IsNullOrEmpty(anagrafica.PartitaIva) && !string.IsNullOrEmpty(anagrafica.ComuneLegale) && !anagrafica.ComuneLegale.StartsWith("Z"))
            {
                if (!CodiceFiscale.Validita(anagrafica.PartitaIva))
                {
                    MessageBox.Show("Partita IVA errata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }
            if (!string.IsNullOrEmpty(anagrafica.CodiceFiscale))
            {
                if (!CodiceFiscale.Validita(anagrafica.CodiceFiscale))
                {
                    MessageBox.Show("Codice Fiscale errato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }
            if (!string.IsNullOrEmpty(anagrafica.ComuneLegale) && !anagrafica.ComuneLegale.StartsWith("Z"))
            {
                if (!string.IsNullOrEmpty(anagrafica.CapLegale))
                {
                    // A non-empty postal code must be five characters long after trimming; its
                    // content is not checked here.
                    if (anagrafica.CapLegale.Trim().Length != 5)
                    {
                        MessageBox.Show("Cap errato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return false;
                    }
                }
            }

            // Warning only. An 11-character codice fiscale beginning with 8 or 9, with no Partita
            // IVA and a TipoSoggetto other than "11", prompts the user to change the subject type;
            // saving is not stopped.
            if (!string.IsNullOrEmpty(anagrafica.ComuneLegale) && !anagrafica.ComuneLegale.StartsWith("Z") && anagrafica.TipoSoggetto != "11" && string.IsNullOrEmpty(anagrafica.PartitaIva) && !string.IsNullOrEmpty(anagrafica.CodiceFiscale) && anagrafica.CodiceFiscale.Length == 11 && (anagrafica.CodiceFiscale.StartsWith("8") || anagrafica.CodiceFiscale.StartsWith("9")))
            {
                MessageBox.Show("Impostare il tipo soggetto a 'Ente non commerciale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            // Warning only. A Partita IVA of 11 characters beginning with 8 or 9 prompts the user
            // to move it into the codice fiscale field.
            if (!string.IsNullOrEmpty(anagrafica.ComuneLegale) && !anagrafica.ComuneLegale.StartsWith("Z") && !string.IsNullOrEmpty(anagrafica.PartitaIva)&& anagrafica.PartitaIva.Length == 11 && (anagrafica.PartitaIva.StartsWith("8") || anagrafica.PartitaIva.StartsWith("9")))
            {
                MessageBox.Show("Spostare la partita IVA nel codice fiscale ed impostare il tipo soggetto 'Ente no commerciale'", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

            }

            // Warning only, and only when Libreria.Varie.controlloattivazionemodulo reports module
            // 57 active for today. A record with a Partita IVA and a town not starting with "Z"
            // should then carry FECodiceUfficioPA or IndirizzoEmailPEC.
            if (!string.IsNullOrEmpty(anagrafica.PartitaIva) && !string.IsNullOrEmpty(anagrafica.ComuneLegale) && !anagrafica.ComuneLegale.StartsWith("Z") && string.IsNullOrEmpty(anagrafica.FECodiceUfficioPA) && string.IsNullOrEmpty(anagrafica.IndirizzoEmailPEC) && Libreria.Varie.controlloattivazionemodulo(57, System.DateTime.Today) == true)
            {
                MessageBox.Show("Manca Codice destinazione e/o indirizzo PEC per fatturazione elettronica", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }


            // Still true after any of the warnings above.
            return result;
        }

        /// <summary>
        /// Checks a card number. An empty or null number is accepted; otherwise the leading digits
        /// select an expected length, and every number must then pass the mod-10 digit sum. Numbers
        /// whose prefix matches none of the listed ranges skip the length test and face only the
        /// digit sum. Prefixes are compared as text, so "51" to "55" covers 51, 52, 53, 54 and 55.
        /// </summary>
        public static Boolean ControlloCartaCredito(string numerocarta)
        {
            if (string.IsNullOrEmpty(numerocarta))
                return true;
            string NumeroCarta1 = numerocarta;
            int TotaleControllo = 0;
            int PosizioneCarattere, InteroDaSommare;
            int ii;
            int cod;
            int LunghezzaNumero = numerocarta.Length;
            if (String.Compare(numerocarta.Substring(0, 2), "51") >= 0 && String.Compare(numerocarta.Substring(0, 2), "55") <= 0) //Se Posizioni 1-2 tra "51" e "55" Account è una Master_card
            {
                if (LunghezzaNumero != 16) //Tutti i numeri di carte iniziano con 5 e sono a 16 cifre.
                    return false; //Non è una MasterCard
            }
            else
            {
                if (String.Compare(numerocarta.Substring(0, 1), "4") == 0) //Se Posizioni 1 = "4 " Account è una Visa
                {
                    if (LunghezzaNumero != 16 && LunghezzaNumero != 13) //Tutti i numeri di carte iniziano con 4 e sono a 16 o 13 cifre.
                        return false; //Non è una Visa
                }
                else
                {
                    if (String.Compare(numerocarta.Substring(0, 2), "34") == 0 || String.Compare(numerocarta.Substring(0, 2), "37") == 0) //Se Posizione 1-2 = "34" o "37" Account è una American_Express
                    {
                        if (LunghezzaNumero != 15) //Tutti i numeri di carte iniziano con 34 o 37 e sono a 15 cifre.
                            return false; //Non è una American
                    }
                    else
                    {
                        if (String.Compare(numerocarta.Substring(0, 3), "300") >= 0 && String.Compare(numerocarta.Substring(0, 3), "305") <= 0) //Se Posizioni 1-3 tra "300" e "305" Account è una DinerClub
                        {
                            if (LunghezzaNumero != 14) //Tutti i numeri di carte iniziano con 300,301,302,303,304 o 305 e sono a 14 cifre.
                                return false; //Non è una Diners Club
                        }
                        else
                        {
                            if (String.Compare(numerocarta.Substring(0, 2), "36") == 0 || String.Compare(numerocarta.Substring(0, 2), "38") == 0) //Se Posizioni 1-2 = "36" o "38" Account è una DinerClub
                            {
                                if (LunghezzaNumero != 14) //Tutti i numeri di carte iniziano con 36 o 38 e sono a 14 cifre.
                                    return false; //Non è una Diners Club
                            }
                            else
                            {
                                if (String.Compare(numerocarta.Substring(0, 4), "6011") == 0) //Se Posizioni 1-4 = "6011" Account è una Discovery
                                {
                                    if (LunghezzaNumero != 16) //Tutti i numeri di carte iniziano con 6011 e sono a 16 cifre.
                                        return false; //Non è una Discover
                                }
                                else
                                {
                                    // Order matters here. "34", "37", "300" to "305", "36" and
                                    // "38" are tested first, so only the remaining numbers
                                    // beginning with 3 must have 16 digits.
                                    if (String.Compare(numerocarta.Substring(0, 1), "3") == 0) //Se Posizioni 1 = "3" Account è una JCB
                                    {
                                        if (LunghezzaNumero != 16) //Tutti i numeri di carte con 3 a sinistra che hanno le stesse regole per le JCB.
                                            return false; //Non è una JCB
                                    }
                                    else
                                    {
                                        if (String.Compare(numerocarta.Substring(0, 4), "2131") == 0 || String.Compare(numerocarta.Substring(0, 4), "1800") == 0) //Se Posizioni 1-4 = "2131" o "1800" Account è una  JCB
                                        {
                                            if (LunghezzaNumero != 15) //Tutti i numeri di carte iniziano con 2131 o 1800 e sono a 15 cifre
                                                return false; //Non è una JCB
                                        }
                                    }//Fine controllo carta JCB 2
                                }//Fine controllo carta JCB 1
                            }//Fine controllo carta Discover
                        }//Fine controllo carta Diners Club 2
                    }//Fine controllo carta American Express
                }//Fine controllo carta Visa
            }//Fine controllo carta Master_Card
            // Inizio procedura di Validazione del numero carta
            for (ii = 0; ii < LunghezzaNumero; ii++)
            {
                // Digits are read from the right. Every second one is doubled, and bridator digits are
                // added together, so 8 becomes 16 and then 1+6 = 7. A character that is not a
                // digit fails.
                char c = NumeroCarta1[LunghezzaNumero - ii - 1];
                // Any non-digit, spaces and dashes included, makes the number invalid, so
                // separators must be removed before the call.
                if (!char.IsDigit(c))
                    return false;
                cod = Convert.ToInt16(new string(c, 1));
                // Odd values of ii are the 2nd, 4th … digits counted from the right. For doubled
                // results from 10 to 18, 1 + temp % 10 equals the sum of their two digits.
                if (ii % 2 != 0)
                {
                    int temp = cod * 2;
                    if (temp >= 10)
                        InteroDaSommare = 1 + temp % 10;
                    else
                        InteroDaSommare = temp;
                }
                else
                    InteroDaSommare = cod;
                TotaleControllo += InteroDaSommare;
            }
            // Example "79927398713": from the right, 3, 2 (1 doubled), 7, 7 (8 doubled), 9, 6 (3
            // doubled), 7, 4 (2 doubled), 9, 9 (9 doubled to 18) and 7 add up to 70, a multiple of
            // 10, so the number passes. It matches no listed prefix, so no length is enforced.
            if ((TotaleControllo % 10) == 0)
                return true;
            else
                return false;
        }

        /// <summary>
        /// Builds the print view of one record from GestioneAnagraficaProvider.GetAnagrafica. It
        /// holds the identity fields, the street line from IndirizzoComuneCompleto, and the postal
        /// code, province, city and ISO country code of the legal town in ListaComuni. With no town
        /// code, the town fields keep the defaults of a new AnagraficaStampe. With a code that is
        /// not found, only Localita is set, to an empty string.
        /// </summary>
        public static AnagraficaStampe GetAnagrafica(int idanagrafica)
        {
            AnagraficaStampe? Anagrafica = new AnagraficaStampe();
            var ana = GestioneAnagraficaProvider.GetAnagrafica(idanagrafica);
            Anagrafica.Id = ana.Id;
            Anagrafica.PartitaIva = ana.PartitaIva;
            Anagrafica.RagionprineVane = ana.RagionprineVane;
            Anagrafica.CodiceFiscale = ana.CodiceFiscale;
            Anagrafica.Indirizzo = Varie.IndirizzoComuneCompleto(ana.TipologiaIndirizzoLegale, ana.IndirizzoLegale, ana.NumeroCivicoLegale);
            if (ana.ComuneLegale != null)
            {
                Comuni? comunelocalita = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == ana.ComuneLegale);
                Anagrafica.Localita = string.Empty;
                if (comunelocalita != null)
                {
                    Anagrafica.Cap = comunelocalita.Cap;
                    Anagrafica.Provincia = comunelocalita.CodiceAuto;
                    // Town codes starting with "Z" take the ISO code stored for them; all others
                    // are reported as "IT".
                    if (ana.ComuneLegale.StartsWith("Z"))
                        Anagrafica.CodiceISO2 = comunelocalita.CodiceIso2;
                    else
                        Anagrafica.CodiceISO2 = "IT";
                    // Localita reads as postal code, name and province, for example "00100 NAME
                    // (XX)". A postal code of 0 is left out, and the name passes through
                    // FunzioniStringhe.PadRight to 40 and is then trimmed at the end.
                    if (comunelocalita.Cap != 0) Anagrafica.Localita = comunelocalita.Cap.ToString("00000") + " ";
                    Anagrafica.Localita += FunzioniStringhe.PadRight(comunelocalita.Descrizione, 40).TrimEnd();
                    Anagrafica.Citta = comunelocalita.Descrizione;
                    if (!string.IsNullOrEmpty(comunelocalita.CodiceAuto)) Anagrafica.Localita = Anagrafica.Localita + " (" + FunzioniStringhe.PadRight(comunelocalita.CodiceAuto, 2) + ")";
                }
            }
            return Anagrafica;
        }


        /// <summary>
        /// Joins address type, street and house number with single spaces; type "Via", street
        /// "Roma" and number "5" give "Via Roma 5". The type is looked up by id in
        /// ListaDenominazioneUrbanistica. It is added only when FunzioniNumeriche.IsNullOrZero is
        /// false for the id, the entry is found and the street is not null. An empty house number
        /// is left out.
        /// </summary>
        public static string? IndirizzoComuneCompleto(int? tipologiaindirizzo, string indirizzo, string civico)
        {
            string? result = string.Empty;
            result = indirizzo;
            if (!FunzioniNumeriche.IsNullOrZero(tipologiaindirizzo))
            {
                Tabelle? ltb = RicercaComuneProvider.ListaDenominazioneUrbanistica.FirstOrDefault(z => z.Id == tipologiaindirizzo);
                if (ltb != null && indirizzo != null) result = ltb.Descrizione.TrimEnd() + " " + indirizzo.TrimEnd();
            }
            if (!string.IsNullOrEmpty(civico)) result = result + " " + civico.TrimEnd();
            return result;
        }

        /// <summary>
        /// Formats the town line for a postal code. Without localita, it uses the town name from
        /// ListaComuniNascita and adds CodiceAuto in brackets unless the code starts with "Z"; an
        /// unknown town then gives an empty string. With localita, that text is used as the name. A
        /// "Z" town then adds SiglaNazione in brackets, or its description when SiglaNazione is
        /// empty. Other towns add CodiceAuto only when the text has no bracket yet.
        /// </summary>
        public static string DescrizioneComuneCompleta(string cap, string? codicecomune, string localita)
        {
            string result = string.Empty;
            Comuni? comunelocalita = null;
            if (codicecomune != null) comunelocalita = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == codicecomune);
            if (string.IsNullOrEmpty(localita))
            {
                if (comunelocalita != null)
                {
                    result = cap + " " + comunelocalita.Descrizione;
                    if (!comunelocalita.CodiceCatastale.StartsWith("Z"))
                        result = result + " (" + comunelocalita.CodiceAuto + ")";
                }
            }
            else
            {
                result = cap + " " + localita;
                if (comunelocalita != null)
                {
                    if(comunelocalita.CodiceCatastale.StartsWith("Z"))
                    {
                        if (!string.IsNullOrEmpty(comunelocalita.SiglaNazione))
                            result = result + " (" + comunelocalita.SiglaNazione + ")";
                        else
                            result = result + " (" + comunelocalita.Descrizione + ")";
                    }
                    else
                    {
                        // Stops a province already typed into localita, such as "NAME (XX)", from
                        // being added a second time.
                        if (!result.Contains("("))
                            result = result + " (" + comunelocalita.CodiceAuto + ")";
                    }
                }
            }
            return result;
        }

        /// <summary>
        /// Finds the access row for this terminal. Its Id must equal InfoGlobali.NomeTerminale
        /// ignoring case, and its licence must equal InfoGlobali.LicenzaUso. The returned object
        /// holds only Id, PercorsoCopie, IdDepositoPredefinito, DocumentoVenditaBanco,
        /// DocumentoVenditaBancoFt and swTastiera; with no match the result is null.
        /// </summary>
        public static GestioneAnagrafica.Model.Accessi GetAccessiCorrente()
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            // In debug mode the row is looked up under licence 9999 instead of the configured one.
            if (InfoGlobali.ModalitaDebug) LicenzaUso = 9999;
            // A context is created per call and disposed by the using block, and the returned
            // object is a fresh Accessi filled field by field.
            using (LibreriaSystemContext context = new LibreriaSystemContext())
            {

                var scelta = context.accessi.FirstOrDefault(c => c.Id.ToUpper() == InfoGlobali.NomeTerminale.ToUpper() && c.LicenzaUso == LicenzaUso);
                if (scelta != null)
                {
                    Accessi dato = new Accessi();
                    dato.Id = scelta.Id;
                    dato.PercorsoCopie = scelta.PercorsoCopie;
                    dato.IdDepositoPredefinito = scelta.IdDepositoPredefinito;
                    dato.DocumentoVenditaBanco = scelta.DocumentoVenditaBanco;
                    dato.DocumentoVenditaBancoFt = scelta.DocumentoVenditaBancoFt;
                    dato.swTastiera = scelta.swTastiera;
                    return dato;
                }
            }
            return null;
        }

        /// <summary>
        /// Returns every access row for the configured licence; unlike GetAccessiCorrente, it does
        /// not switch to 9999 in debug mode. Each row is turned into a new Accessi through
        /// GestioneDB.CopiaProprieta. An empty collection means no rows matched.
        /// </summary>
        public static ObservableCollection<Accessi> GetAccessi()
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            ObservableCollection<Accessi> dati = new ObservableCollection<Accessi>();
            using (LibreriaSystemContext context = new LibreriaSystemContext())
            {
                // ToList runs the query before the loop, inside the lifetime of the context.
                var scelta = context.accessi.Where(Taccessi => Taccessi.LicenzaUso == LicenzaUso).Select(Taccessi => new { accesso = Taccessi }).ToList();
                foreach (var scelta1 in scelta)
                {
                    Accessi datacopy = new Accessi();
                    GestioneDB.CopiaProprieta(scelta1.accesso, datacopy);
                    dati.Add(datacopy);
                }
            }
            return dati;
        }


        /// <summary>
        /// Deletes one record's files from the shared folder
        /// \\NomeServer\NomeCartellaCondivisa\documenti\DatabaseCorrente. Names are matched on the
        /// prefix, the id padded to ten digits and any ending, so prefix "FT" and id 42 give the
        /// pattern "FT0000000042*.*". A missing folder or no match does nothing, and exceptions
        /// raised while deleting a file are not caught here.
        /// </summary>
        public static void CancellaDocumenti(string prefisso,int id)
        {
            string percorso = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + @"\documenti\" + InfoGlobali.DatabaseCorrente;
            if (!System.IO.Directory.Exists(percorso))
                return;
            var FilesInFolder = new System.IO.DirectoryInfo(percorso);
            string modello = prefisso + id.ToString("0000000000") + "*.*";
            System.IO.FileInfo[] TXTFiles = FilesInFolder.GetFiles(modello);
            int ii = TXTFiles.Count();
            if (ii != 0)
            {
                for (int pp = 0; pp < ii; pp++)
                {
                    string ff = percorso + "\\" + TXTFiles[pp].Name;
                    // Checks again before deleting, so a listed file that has already gone is
                    // skipped rather than passed to Delete.
                    if (System.IO.File.Exists(ff))
                        System.IO.File.Delete(ff);
                }
            }
        }
    }

}
