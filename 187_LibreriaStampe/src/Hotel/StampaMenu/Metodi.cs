/*
 * Builds and prints a hotel menu in one, two or four languages. Each method reads the first
 * MenuHotel of the collection and copies its dishes, row by row, into numbered properties
 * RigoLinguaNxx of a new MenuHotel through reflection. It then copies the print date and builds a
 * new collection holding NumeroCopie references to that one object. Last, it resolves the
 * "STAMPAMENU" printer for the terminal and hands the result to ElsatixXPS with the layout control
 * matching the language count.
 */
using System.Collections.ObjectModel;
using System.Linq;
using Controlli;
using LibreriaHotel;
using LibreriaModelStampe.Model;

namespace LibreriaStampe.Hotel.StampaMenu
{
    public static class Metodi
    {
        /// <summary>
        /// Stampa il menù monolingua
        /// </summary>
        /// <param name="listamenu"></param>
        public static void StampaMenuMonoLingua(ObservableCollection<MenuHotel> listamenu)
        {
            // First() throws InvalidOperationException on an empty collection; any menus after the
            // first are ignored.
            MenuHotel menubase = listamenu.First();
            menubase.swFinestra = true;
            MenuHotel menustampa = new MenuHotel();
            // i is the last row written. Each dish takes one row, plus a second one when it has an
            // additional description, so rows number 01, 02, 03 and onward without gaps.
            var i = 0;
            foreach (PiattoMenu Pd in menubase.ListaPiatti)
            {
                var Desc = string.Empty;
                var DescA = string.Empty;
                // A dish with an empty Codice keeps empty base text but still takes a blank row,
                // unless a translation below fills it.
                if (!string.IsNullOrEmpty(Pd.Codice))
                {
                    Desc = Pd.Descrizione;
                    DescA = Pd.DescrizioneAggiuntiva;
                }
                // A translation in the menu's language replaces the base text, even for dishes
                // without a code; if several match, the first one is used.
                if (!string.IsNullOrEmpty(menubase.CodiceLingua) &&
                    Pd.ListaTraduzioni.FirstOrDefault(x => x.CodiceLingua == menubase.CodiceLingua) != null)
                {
                    Desc = Pd.ListaTraduzioni.First(x => x.CodiceLingua == menubase.CodiceLingua).Descrizione;
                    DescA = Pd.ListaTraduzioni.First(x => x.CodiceLingua == menubase.CodiceLingua).DescrizioneAggiuntiva;
                }
                i++;
                // The format "00" makes row 1 write RigoLingua101 and row 12 write RigoLingua112.
                // A row number with no matching property makes GetProperty return null, and the
                // call then throws NullReferenceException.
                menustampa.GetType().GetProperty("RigoLingua1" + i.ToString("00")).SetValue(menustampa, Desc, null);
                // The extra row is written only when the additional text, base or translated, is
                // non-empty.
                if (!string.IsNullOrEmpty(DescA))
                {
                    i++;
                    menustampa.GetType().GetProperty("RigoLingua1" + i.ToString("00")).SetValue(menustampa, DescA, null);
                }
            }
            menustampa.DataStampa = menubase.DataStampa;
            // Reassigning the parameter builds a new local collection, so the caller's collection
            // is left unchanged. Every copy is the same menustampa instance, and a NumeroCopie of
            // zero or less leaves the list empty.
            listamenu = new ObservableCollection<MenuHotel>();
            for (int j = 0; j < menubase.NumeroCopie; j++)
                listamenu.Add(menustampa);
            var NomeStampante = Libreria.Stampante.ImpostaStampante("STAMPAMENU", null, null, null, Libreria.InfoGlobali.NomeTerminale, null);
            var st = new Main.ElsatixXPS(listamenu, new UCStampaMenuMonoLingua());
            if (menubase.swFinestra)
                st.ShowDialog();
            else st.StampaDiretta(NomeStampante, false);
        }


        /// <summary>
        /// Stampa il menù biulingua
        /// </summary>
        /// <param name="listamenu"></param>
        public static void StampaMenuDueLingue(ObservableCollection<MenuHotel> listamenu)
        {
            // Same flow as the single-language menu, but each row fills two columns. Column 1
            // always holds the base text, since Codice is not checked here, and column 2 holds the
            // translation in the menu's language.
            MenuHotel menubase = listamenu.First();
            menubase.swFinestra = true;
            MenuHotel menustampa = new MenuHotel();
            var i = 0;
            foreach (PiattoMenu Pd in menubase.ListaPiatti)
            {
                var Desc = Pd.Descrizione;
                var DescA = Pd.DescrizioneAggiuntiva;
                var DescLingua2 = string.Empty;
                var DescALingua2 = string.Empty;
                // With no translation, or an empty CodiceLingua that matches no translation,
                // column 2 stays empty while column 1 still prints.
                Traduzione TSecondaria = Pd.ListaTraduzioni.FirstOrDefault(x => x.CodiceLingua == menubase.CodiceLingua);
                if (TSecondaria != null)
                {
                    DescLingua2 = TSecondaria.Descrizione;
                    DescALingua2 = TSecondaria.DescrizioneAggiuntiva;
                }
                i++;
                menustampa.GetType().GetProperty("RigoLingua1" + i.ToString("00")).SetValue(menustampa, Desc, null);
                menustampa.GetType().GetProperty("RigoLingua2" + i.ToString("00")).SetValue(menustampa, DescLingua2, null);
                // A second row is added when either column has additional text; the other column
                // then gets its own value, which may be empty or null.
                if (!string.IsNullOrEmpty(DescA) || !string.IsNullOrEmpty(DescALingua2))
                {
                    i++;
                    menustampa.GetType().GetProperty("RigoLingua1" + i.ToString("00")).SetValue(menustampa, DescA, null);
                    menustampa.GetType().GetProperty("RigoLingua2" + i.ToString("00")).SetValue(menustampa, DescALingua2, null);
                }
            }
            menustampa.DataStampa = menubase.DataStampa;
            listamenu = new ObservableCollection<MenuHotel>();
            for (int j = 0; j < menubase.NumeroCopie; j++)
                listamenu.Add(menustampa);
            var NomeStampante = Libreria.Stampante.ImpostaStampante("STAMPAMENU", null, null, null, Libreria.InfoGlobali.NomeTerminale, null);
            var st = new Main.ElsatixXPS(listamenu, new UCStampaMenuDueLingue());
            if (menubase.swFinestra)
                st.ShowDialog();
            else st.StampaDiretta(NomeStampante, false);
        }

        /// <summary>
        /// Stampa il menù quattrolingue
        /// </summary>
        /// <param name="listamenu"></param>
        public static void StampaMenuQuattroLingue(ObservableCollection<MenuHotel> listamenu)
        {
            // Four columns: the base text, then fixed French and English translations, then the
            // menu's own language in column 4.
            MenuHotel menubase = listamenu.First();
            menubase.swFinestra = true;
            MenuHotel menustampa = new MenuHotel();
            var i = 0;
            foreach (PiattoMenu Pd in menubase.ListaPiatti)
            {
                var Desc = Pd.Descrizione;
                var DescA = Pd.DescrizioneAggiuntiva;
                var DescLingua2 = string.Empty;
                var DescALingua2 = string.Empty;
                var DescLingua3 = string.Empty;
                var DescALingua3 = string.Empty;
                var DescLingua4 = string.Empty;
                var DescALingua4 = string.Empty;
                Traduzione TSecondaria = Pd.ListaTraduzioni.FirstOrDefault(x => x.CodiceLingua == "FR");
                if (TSecondaria != null)
                {
                    DescLingua2 = TSecondaria.Descrizione;
                    DescALingua2 = TSecondaria.DescrizioneAggiuntiva;    
                }
                TSecondaria = Pd.ListaTraduzioni.FirstOrDefault(x => x.CodiceLingua == "EN");
                if (TSecondaria != null)
                {
                    DescLingua3 = TSecondaria.Descrizione;
                    DescALingua3 = TSecondaria.DescrizioneAggiuntiva;
                }
                var codiceLingua4 = menubase.CodiceLingua;
                // Example: CodiceLingua "ES" puts Spanish in column 4, while an empty or null code
                // falls back to German.
                if (string.IsNullOrEmpty(codiceLingua4)) codiceLingua4 = "DE";
                TSecondaria = Pd.ListaTraduzioni.FirstOrDefault(x => x.CodiceLingua == codiceLingua4);
                if (TSecondaria != null)
                {
                    DescLingua4 = TSecondaria.Descrizione;
                    DescALingua4 = TSecondaria.DescrizioneAggiuntiva;
                }
                i++;
                menustampa.GetType().GetProperty("RigoLingua1" + i.ToString("00")).SetValue(menustampa, Desc, null);
                menustampa.GetType().GetProperty("RigoLingua2" + i.ToString("00")).SetValue(menustampa, DescLingua2, null);
                menustampa.GetType().GetProperty("RigoLingua3" + i.ToString("00")).SetValue(menustampa, DescLingua3, null);
                menustampa.GetType().GetProperty("RigoLingua4" + i.ToString("00")).SetValue(menustampa, DescLingua4, null);
                // One non-empty additional text in any of the four languages is enough to add the
                // second row for all four columns.
                if (!string.IsNullOrEmpty(DescA) || !string.IsNullOrEmpty(DescALingua2) || 
                    !string.IsNullOrEmpty(DescALingua3) || !string.IsNullOrEmpty(DescALingua4))
                {
                    i++;
                    menustampa.GetType().GetProperty("RigoLingua1" + i.ToString("00")).SetValue(menustampa, DescA, null);
                    menustampa.GetType().GetProperty("RigoLingua2" + i.ToString("00")).SetValue(menustampa, DescALingua2, null);
                    menustampa.GetType().GetProperty("RigoLingua3" + i.ToString("00")).SetValue(menustampa, DescALingua3, null);
                    menustampa.GetType().GetProperty("RigoLingua4" + i.ToString("00")).SetValue(menustampa, DescALingua4, null);
                }
            }
            menustampa.DataStampa = menubase.DataStampa;
            listamenu = new ObservableCollection<MenuHotel>();
            for (int j = 0; j < menubase.NumeroCopie; j++)
                listamenu.Add(menustampa);
            var NomeStampante = Libreria.Stampante.ImpostaStampante("STAMPAMENU", null, null, null, Libreria.InfoGlobali.NomeTerminale, null);
            var st = new Main.ElsatixXPS(listamenu, new UCStampaMenuQuattroLingue());
            if (menubase.swFinestra)
                st.ShowDialog();
            else st.StampaDiretta(NomeStampante, false);
        }
    }
}
