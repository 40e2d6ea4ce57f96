/*
 * Static helpers for the warehouse screens. They pull a number out of text and turn a cost into
 * display text, optionally disguised by swapping each digit for a letter from a configured key.
 * They also look up an article's producer, ask the user for a value through modal dialogs that
 * remember their position, and test an article against a set of filters, including a walk up the
 * product-group tree. The remaining helpers build a new article code from a counter, load a
 * printer-role record and match search words in a description. CodificaCostoUltimo hands its
 * amount to CalcoloCostoLettere, both InputDecimali overloads go through ImpostaValore, and no
 * state is kept between calls.
 */
using System;
using System.Linq;
using System.Windows;
using LibreriaMagazzino.Model;
using System.Collections.ObjectModel;
using LibreriaMagazzino.DataAccess;
using Libreria;
using Libreria.DataContext;

namespace LibreriaMagazzino
{
    public static class VarieMagazzino
    {
        /// <summary>
        /// Returns 0 for null, empty or blank input, or when no digit is found. If the trimmed text
        /// starts with a non-digit, every digit anywhere is joined: "ab1c2" gives 12 and "-1.5"
        /// gives 15. If it starts with a digit, only the leading run counts: "12ab3" gives 12 and
        /// "1.5" gives 1.
        /// </summary>
        public static double EstraiNumero(string numerostringa)
        {
            double valore = 0;
            if (!string.IsNullOrEmpty(numerostringa))
            {
                string nto2righe = numerostringa;
                nto2righe = nto2righe.Trim();
                if (!string.IsNullOrEmpty(nto2righe))
                {
                    char[] teststring = nto2righe.ToCharArray();
                    
                    int length = nto2righe.Length;

                    string nuovonumero = string.Empty;

                    bool check = false;
                    // i is shared by both loops, and each loop stops when i reaches length, so the
                    // array is never read past its end.
                    int i=0;
                    if (!char.IsDigit(teststring[0]))
                    {
                        while (!check)
                        {
                            if (char.IsDigit(teststring[i]))
                                nuovonumero += teststring[i].ToString();
                            i++;
                            if (i == length)
                                check = true;
                        }
                    }
                    else
                    {
                        while (!check)
                        {
                            if (!char.IsDigit(teststring[i]))
                                check = true;
                            else
                               nuovonumero += teststring[i].ToString();

                            i++;
                            if (i == length)
                                check = true;

                        }
                    }
                    if (!string.IsNullOrEmpty(nuovonumero))
                        valore = Convert.ToDouble(nuovonumero);

                }
                
            }
            return valore;
        }

        /// <summary>
        /// An unknown TipoCostoUltimoVisualizzato code leaves the amount at 0, which is then still
        /// formatted. For "R", ricarica must have a value, because .Value is read.
        /// </summary>
        public static string CodificaCostoUltimo(Dgmagazzino DGMagazzino, GiacenzeCalcolo giacenze, decimal? ricarica, int idarticolo, int iddeposito, DateTime datadocumento, LibreriaMagazzino.Model.Dgmagazzino dgm)
        {
            string costostring = string.Empty;
            decimal importo ;
            importo = 0;
            decimal importofinale = giacenze.CostoUltimo;
            // A zero current last cost falls back to the previous year's cost: CostoUltimo 0 and
            // CostoUltimoAnnoPrecedente 12.5 give 12.5.
            if (importofinale == 0 && !(giacenze.CostoUltimoAnnoPrecedente.IsNullOrZero()))
                importofinale = giacenze.CostoUltimoAnnoPrecedente.Value;

            switch (DGMagazzino.TipoCostoUltimoVisualizzato)
            {
                case "U":
                    importo = importofinale;
                    break;
                case "R":
                    importo = Prezzi.RicavoMinimo(ricarica.Value, importofinale, dgm);

                    break;
                case "C":
                    importo = giacenze.Cmp;
                    break;
            }

            costostring= CalcoloCostoLettere(DGMagazzino, importo);
            return costostring;
        }
        /// <summary>
        /// With a key set, each digit d of the formatted cost is replaced by the character at index
        /// d of the key, and other characters such as the separator or a minus sign are copied.
        /// With key "ABCDEFGHIJ", 12.50 becomes "BC" + separator + "FA". The key needs at least ten
        /// characters, or ElementAt throws for digit 9.
        /// </summary>
        public static string CalcoloCostoLettere(Dgmagazzino DGMagazzino, decimal costo)
        {
            string costostring = string.Empty;
            if (!string.IsNullOrEmpty(DGMagazzino.CodificaCostoUltimo))
            {
                // CifreDecimaliPrezzo must have a value. The result is then formatted with
                // ToString, so the separator follows the current culture.
                costo = costo.Arrotonda((int)DGMagazzino.CifreDecimaliPrezzo.Value);
                string stringalettere = string.Empty;
                costostring = costo.ToString();
                foreach (char car in costostring)
                {
                    switch (car)
                    {
                        case '0':
                        case '1':
                        case '2':
                        case '3':
                        case '4':
                        case '5':
                        case '6':
                        case '7':
                        case '8':
                        case '9':
                            // Subtracting 48, the code of '0', turns the character into bridator digit
                            // value: '7' becomes 7.
                            int a = System.Convert.ToInt16(car)-48;
                            stringalettere += DGMagazzino.CodificaCostoUltimo.ElementAt(a).ToString();
                            break;

                        default:
                            stringalettere += car.ToString();
                            break;

                    }
                }
                costostring = stringalettere;
            }
            else
            {
                // The format keeps at least one integer digit and two to five decimals: 3 gives
                // "3.00" and 1.234567 gives "1.23457".
                costostring = costo.ToString("######0.00###");
            }
            return costostring;
        }

       /// <summary>
       /// The id comes back unchanged when it is null, when it equals IdPrecedente (so the lookup
       /// is skipped), or when ArticoliProvider.CercaProduttore finds no article. Otherwise the
       /// found article's Id is returned.
       /// </summary>
       public static int? CercaProduttore(int? idarticolo, int? IdPrecedente)
        {
           Articoli art = null;
            if (idarticolo != null && idarticolo != IdPrecedente)
                art =ArticoliProvider.CercaProduttore(idarticolo);
           

            if (art != null)
               idarticolo = art.Id;
            
            return idarticolo; 
        }
       /// <summary>
       /// Passes zero margins and discards the position read back from the dialog.
       /// </summary>
       public static decimal? InputDecimali(string descrizione, decimal importo, int decimali,int interi)
       {
           double scostType = 0.0;
           double scostimentoHeight = 0.0;
           decimal? val = ImpostaValore(descrizione, importo, decimali, interi, ref scostType, ref scostimentoHeight);

           return val;
           
       }

       /// <summary>
       /// Both margins are updated from the dialog after it closes, so a caller reusing them
       /// reopens the next dialog where the user left it.
       /// </summary>
       public static decimal? InputDecimali(string descrizione, decimal importo, int decimali, int interi, ref double left, ref double top)
       {
           decimal? val = ImpostaValore(descrizione, importo, decimali, interi,ref left, ref top);

           return val;

       }
       /// <summary>
       /// The decimali count picks the dialog: any value other than 0 opens the decimal input, and
       /// 0 opens the integer input. Either way the returned value is whatever the dialog's
       /// ShowDialog gives back.
       /// </summary>
       private static decimal? ImpostaValore(string descrizione, decimal importo, int decimali, int interi, ref double left, ref double top)
       {
           decimal? val;
           val = null;

           if (decimali != 0)
           {
               WPFInputDecimali wpfinpD = new WPFInputDecimali();
               wpfinpD.ImpostaMargini(left, top);

               wpfinpD.desValore = descrizione;
               wpfinpD.Valore = importo;
               wpfinpD.CifreIntere = interi;
               wpfinpD.CifreDecimali = decimali;


               val = wpfinpD.ShowDialog();
               left = wpfinpD.MarginLeft;
               top = wpfinpD.MarginTop;

           }
           else
           {
               WPFInputIntero wpfinp = new WPFInputIntero();
               wpfinp.ImpostaMargini(left, top);
               wpfinp.desValore = descrizione;
               // The cast truncates toward zero (7.9 becomes 7) and throws OverflowException
               // outside the int range.
               wpfinp.Valore = (int)importo;
               wpfinp.CifreIntere = interi;
               val = wpfinp.ShowDialog();
               left = wpfinp.MarginLeft;
               top = wpfinp.MarginTop;
           }
           return val;

       }
       /// <summary>
       /// An article passes unless a set filter, non-null and non-zero, differs from bridator value.
       /// Empty filters are ignored.
       /// </summary>
       public static bool CercaArticoliFiltro(FiltriArticoli FiltriArticoli, ObservableCollection<GruppiMerceologici> listagruppi, short? idproduttore, int? idcategoriaacquisti, int? idcategoriavendita, int? idgruppo, int? idfornitore, string areageografica, int? annoproduzione, DateTime? datafineutilizzo, string tipoarticolo, string tipoarticolohotel)
       {
           // Every check runs even after an earlier failure, and nothing sets the flag back to
           // true.
           bool disply = true;
           if (!FiltriArticoli.IdProduttore.IsNullOrZero() && idproduttore != FiltriArticoli.IdProduttore)
               disply = false;
           if (!FiltriArticoli.IdCategoriaScontoAcquisti.IsNullOrZero() && idcategoriaacquisti != FiltriArticoli.IdCategoriaScontoAcquisti)
               disply = false;
           if (!FiltriArticoli.IdCategoriaScontoVendite.IsNullOrZero() && idcategoriavendita != FiltriArticoli.IdCategoriaScontoVendite)
               disply = false;
           // When a group filter is set, an article without a group fails and one with the same
           // group passes. Otherwise the walk climbs parents from the article's group and passes
           // when some parent equals the filter. For example, filter 3 with group 10, whose parent
           // 7 has parent 3, passes; the walk fails on reaching a group with no parent.
           if (!FiltriArticoli.IdGruppoMerceologico.IsNullOrZero())
           {
               if (!idgruppo.IsNullOrZero() && idgruppo != FiltriArticoli.IdGruppoMerceologico)
               {
                   GruppiMerceologici gr = new GruppiMerceologici();
                   int? num = idgruppo;
                   while (num != 0)
                   {
                       // First throws if a group id, or one of bridator parents, is missing from
                       // listagruppi.
                       gr=listagruppi.First(x => x.Id == num);
                       if (!gr.IdParent.IsNullOrZero())
                       {
                           if (gr.IdParent != FiltriArticoli.IdGruppoMerceologico)
                           {
                               num = gr.IdParent;
                           }
                           else
                               num = 0;
                       }
                       else
                       {
                           disply = false;
                           num = 0;
                       }
                   }
               }
               else if (idgruppo.IsNullOrZero())
                   disply = false;           
           }
           if (!FiltriArticoli.IdFornitoreAbituale.IsNullOrZero() && idfornitore != FiltriArticoli.IdFornitoreAbituale)
               disply = false;
           if (!string.IsNullOrEmpty(FiltriArticoli.AreaGeografica) && areageografica != FiltriArticoli.AreaGeografica)
               disply = false;
           if (!FiltriArticoli.AnnoProduzione.IsNullOrZero() && annoproduzione != FiltriArticoli.AnnoProduzione)
               disply = false;
           // An article passes this check when it has no end date or when its end date is after
           // the filter date; an end date on or before the filter date fails.
           if (!FiltriArticoli.DataFineUtilizzo.IsNullOrZero() && !datafineutilizzo.IsNullOrZero() && datafineutilizzo <= FiltriArticoli.DataFineUtilizzo)
               disply = false;


           if (!string.IsNullOrEmpty(FiltriArticoli.TipoArticolo) && tipoarticolo != FiltriArticoli.TipoArticolo)
               disply = false;
           // Filter "M" keeps only articles with an empty hotel type, "S" keeps only hotel type
           // "S", and any other filter value lets every article through.
           if (!string.IsNullOrEmpty(FiltriArticoli.TipoArticoloHotel))
           {
               if (FiltriArticoli.TipoArticoloHotel == "M" && !string.IsNullOrEmpty(tipoarticolohotel))
                   disply = false;
               else if (FiltriArticoli.TipoArticoloHotel == "S" && FiltriArticoli.TipoArticoloHotel != tipoarticolohotel)
                   disply = false;
           }
               
                   
           return disply;

       }

       /// <summary>
       /// The current company, read through InfoGlobali.IdAziendaCorrente, must exist, since
       /// res.Codice is read without a null check. With the counter switched off, Sigla stays empty
       /// and no ids are set.
       /// </summary>
       public static FormazioneCodiceArticolo FormazioneArticolo(LibreriaMagazzino.Model.Dgmagazzino dgm)
       {
           short azienda = 0;
           using (LibreriaDBContext context = new LibreriaDBContext())
           {
               var res = context.aziende.FirstOrDefault(x => x.Id == InfoGlobali.IdAziendaCorrente);
               azienda = res.Codice;
           }
           FormazioneCodiceArticolo si = new FormazioneCodiceArticolo();
           si.Sigla = string.Empty;

           if (dgm.swAttivazioneContatoreArticoli == true)
           {
               if (!string.IsNullOrEmpty(dgm.SuffissoContatoreArticoli))
                   si.Sigla = dgm.SuffissoContatoreArticoli.Trim();

               if (dgm.swProduttoreContatoreArticoli == true || dgm.swGruppoMerceContatoreArticoli == true)
               {
                   // The dialog is shown only when the producer or product-group switch is on, and
                   // its ids and trimmed sigla are appended after the suffix.
                   FormazioneCodiceArticolo ri = RichiesteFormazioneArticolo();
                   si.IdProduttore = ri.IdProduttore;
                   si.IdGruppoMerceologico = ri.IdGruppoMerceologico;
                   if(ri.Sigla!=null)
                   si.Sigla += ri.Sigla.Trim();
               }

               int num = Libreria.Varie.GetNumerazione("ARTICOLI", azienda, 0, 0, 0, "", true);
               // Builds a run of zeros as a custom format: suffix "AR", dialog sigla "X", counter
               // 42 and 5 digits give "ARX00042". A number longer than the width is not cut:
               // 123456 stays "123456".
               string cifre = "".PadRight(dgm.NrCifreContatoreArticoli.Value, '0');
               si.Sigla += num.ToString(cifre);


           }

           return si;
       }


       /// <summary>
       /// Shows the article-code dialog and returns the FormazioneCodiceArticolo its ShowDialog
       /// produces.
       /// </summary>
       public static FormazioneCodiceArticolo RichiesteFormazioneArticolo()
       {
           WPFFormazioneArticolo wpfform = new WPFFormazioneArticolo();
           
           return wpfform.ShowDialog();


       }

       /// <summary>
       /// Never returns null: when no row has this id, a new empty Stampantiruoli comes back;
       /// otherwise the row's properties are copied into it by CopiaProprieta.
       /// </summary>
       public static LibreriaMagazzino.Model.Stampantiruoli LeggiRT(int id)
       {
           LibreriaMagazzino.Model.Stampantiruoli str = new LibreriaMagazzino.Model.Stampantiruoli();
           using (LibreriaDBContext context = new LibreriaDBContext())
           {
               var res = context.stampantiruoli.FirstOrDefault(x => x.Id == id);
               if (res != null)
                   res.CopiaProprieta(str);
           }
           return str;
       }
       /// <summary>
       /// Matching ignores case, and every non-empty word must appear in descrizione; both strings
       /// must be non-null.
       /// </summary>
       public static bool RicercaParola(string descrizione, string filtroricerca)
       {

           string[] parole = filtroricerca.Split(' ');

           for (int i = 0; i < parole.Length; i++)
           {
               // A one-character word is joined to the word before it with a space so it is
               // searched as a phrase: "vino a rosso" gives "vino a" and "rosso". A single
               // character in first place stays alone.
               if (i != 0)
               {
                   if (parole[i].Length == 1)
                   {
                       parole[i - 1] = parole[i - 1] + " " + parole[i];
                       parole[i] = "";
                   }
               }
           }
           bool display = true;
           for (int i = 0; i < parole.Length; i++)
           {
               // Empty entries, from merged words or repeated spaces, are skipped.
               if (parole[i] != "")
               {
                   if (!descrizione.ToUpper().Contains(parole[i].ToUpper()))
                       display = false;
               }
           }
           return display;
       }

    }
    

}
