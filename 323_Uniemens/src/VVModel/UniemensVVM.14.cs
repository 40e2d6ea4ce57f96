using GestioneAnagrafica.Anagrafica;
using Libreria;
using Libreria.MVVM;
using Libreria.SnackbarMex;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.Versioning;
using System.Text.RegularExpressions;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Media.Media3D;
using CalcoliMensili.RitenutePerStudio;
using Controlli;
using GestioneAnagrafica.Statini;
using Libreria.GestioneTabelle;
using LibreriaPaghe.Classi;
using Main.VVModel;
using Microsoft.EntityFrameworkCore;
using Shell = Libreria.MVVM.Shell;
using System.Runtime;
using System.Runtime.Loader;
using System.Windows;
using ControlliTelematici;
namespace Uniemens.VVModel
{
    public partial class UniemensVVM : ZENRELORModel
    {
        #region DEFINIZIONE OGGETTI 

        #region DEFINIZIONE FUNZIONI
        /// <summary>
        /// Il metodo permette di inserire la differenza di accredito negli eventi a settimana e gestire il tipo di copertura i
        /// settimane con differenze accredito.
        /// </summary>
        /// <param name="oggetto">EFUniemensEventi</param>
        /// <param name="valoreritorno">evento</param>
        /// <param name="valoreib">valore giorni da modificare della differenza accredito</param>
        private bool DifferenzeAccreditoUniemens(object oggetto, string valoreritorno, out object valoreib)
        {
            valoreib = null;
            string valoreinput = "Imposta la differenza di accredito";
            // For the MB1–MB5 events the value entered is the number of credited weeks multiplied
            // by 100, e.g. 2.5 weeks is typed as 250; the other events ask for the credit
            // difference itself.
            if (valoreritorno== "MB1" || valoreritorno == "MB2" || valoreritorno == "MB3" || valoreritorno == "MB4" || valoreritorno == "MB5") valoreinput = "Imposta le settimane accredito (x 100)";
            // The numeric input box is created with a limit of 30.
            Controlli.InputBox IB = new Controlli.InputBox(valoreinput, TipoTexbox.Numerica, 30);
            // ShowDialog returns a nullable bool; both false and null (closed without a result)
            // count as cancel and the method returns false with valoreib still null.
            if (!IB.ShowDialog() == true) return false;
            // A confirmed dialog with no value is treated like a cancel, so callers can rely on
            // valoreib being set whenever true is returned.
            if (IB.Valore == null) return false;
            valoreib = IB.Valore;
            //Se è un evento di settimane allora devo modificare/insertare il tipo di copuertura e tipo copertura in ciclo 
            for (int i=1; i <= 6;i++)
            {
                // Reflection needs properties Settimana1..Settimana6 and
                // TipoCopertura1..TipoCopertura6 on the passed object; if one is missing,
                // GetProperty returns null and the next call throws.
                PropertyInfo NumSet = oggetto.GetType().GetProperty("Settimana" + i.ToString());
                // An empty week slot is skipped, so only weeks actually present in the record can
                // have their coverage changed.
                if (NumSet.GetValue(oggetto,null) != null)
                {
                    // The stored week number is cast to byte before the comparison, so the
                    // SettimanaN properties are expected to hold a boxed byte; another boxed
                    // numeric type would throw InvalidCastException on this unboxing.
                    if (SettimanaperEvento == (byte)NumSet.GetValue(oggetto, null))
                    {
                        PropertyInfo TCop = oggetto.GetType().GetProperty("TipoCopertura" + i.ToString());
                        // Every slot whose week equals SettimanaperEvento gets coverage type "2";
                        // if the same week appears in more than one slot, each of those slots is
                        // set.
                        TCop.SetValue(oggetto, "2", null);
                    }
                }
                
            }
            return true;
        }


        //*****
        private ObservableCollection<Uniemens.DialogRicerca.ModelRicerca> ListaEventi()
        {
            ObservableCollection<Uniemens.DialogRicerca.ModelRicerca> LModelRicercaEventi = new ObservableCollection<Uniemens.DialogRicerca.ModelRicerca>();
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice= "MAL", Descrizione= "Malattia, per eventi di durata non inferiore a sette giorni" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "INF", Descrizione = "Infortunio, per eventi di durata non inferiore a sette giorni" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA0", Descrizione= "Periodi di congedo parentale disciplinati dall’art. 32 del D. Lgs. N. 151/2001, usufruiti su base oraria" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice= "MA1", Descrizione= "Periodi di congedo di maternità e paternità ex artt. 16, 17, 20 e 28, D.Lgs. n. 151/2001" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA2", Descrizione= "Periodi di congedo parentale disciplinati dall‟art. 35, comma1, D.Lgs. n.151/2001, (6 mesi entro i 3 anni di vita del bambino)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice= "MA3", Descrizione= "Periodi di congedo per malattia del bambino di età inferiore a 3 anni, disciplinati dall‟art. 49, comma 1, D.Lgs.n.151/2001" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice= "MA4", Descrizione= "Prolungamento del congedo parentale fino a 3 anni di vita del bambino con handicap, disciplinato dall‟art. 33, comma 1, D.Lgs. n.151/2001 (art. 33, comma 1, legge n. 104 del 1992)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA5", Descrizione= "Permessi mensili per figli con handicap gravi, disciplinati dall‟art.42, commi 2 e 3, D.Lgs. n.151/2001 (art.33, co. 3, L.104/1992)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA6", Descrizione ="Permessi mensili art.33, co.6, legge n.104 per lavoratore con handicap grave" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA7", Descrizione ="Permessi mensili per assistere parenti ed affini entro il terzo grado, portatori di handicap grave, ex art.33, comma 3, Legge n.104/1992" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA8", Descrizione ="Congedo obbligatorio del padre di cui all'articolo 4, comma 24, lettera a), della legge 28 giugno 2012, n. 92" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MA9", Descrizione ="Congedo facoltativo del padre di cui all'articolo 4, comma 24, lettera a), della legge 28 giugno 2012, n. 92" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB0", Descrizione ="Congedo parentale ad ore disciplinato dall’art.35, comma 2, d. lgs. n.151/2001" });
            // MB1–MB5 are the codes DifferenzeAccreditoUniemens treats as week counts (x 100);
            // adding a code to that group requires changing both places.
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB1", Descrizione ="Riposi giornalieri fino al primo anno di vita del bambino, disciplinati dagli artt.39 e 40 del D.Lgs. n. 151/2001 ex permessi per allattamento" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB2", Descrizione ="Congedi parentali disciplinati dall‟art. 35, comma 2, D.Lgs.n.151/2001 (oltre i 6 mesi entro i 3 anni di vita del bambino ovvero fruiti fra il 3° e l‟8° anno)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB3", Descrizione ="Riposi giornalieri per figli con handicap gravi (fino al 3 anno di vita del bambino), disciplinati dall‟art. 42, comma 1, D.Lgs.n.151/2001 (art. 33, co. 2, L.104/1992)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB4", Descrizione ="Congedi per malattia del bambino di età compresa fra i 3 e gli 8 anni (fruibili alternativamente, nel limite di 5 giorni l‟anno per ciascun genitore), disciplinati dall‟art. 47, comma 2, D.Lgs.n.151/2001" });
           
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MB5", Descrizione ="Riposi giornalieri per lavoratore portatore di handicap grave (art.33, co. 6, L.104/1992) " });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MC1", Descrizione ="Congedi di cui all‟art. 42, comma 5, D.Lgs. n.151/2001" });

            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "ACT", Descrizione ="Legge n.88/1987" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "CGO", Descrizione ="Cassa Integrazione Guadagni ordinaria" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "CGS", Descrizione ="Cassa Integrazione Guadagni straordinaria" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "DON", Descrizione ="Assenza per donazione di sangue (art.13 della Legge 04/05/1990 n.107)" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "SOL", Descrizione ="Contratto di solidarietà (art. 1 Legge 29 dicembre 1984, n.863). Per l‟anno 2005 l‟evento potrà essere gestito congiuntamente agli eventi di Cassa Integrazione. A decorrere dal 1/1/2006 dovrà essere gestito distintamente." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "DVV", Descrizione ="Periodi di congedo vittime di violenza di genere art. 24 D.Lgs n. 80/2015 usufruito su base giornaliera" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "COR", Descrizione ="Cassa Integrazione Guadagni Ordinaria Richiesta" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "CSR", Descrizione ="Cassa Integrazione Guadagni Straordinaria Richiesta" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "CDR", Descrizione ="Cassa Integrazione Guadagni in Deroga Richiesta" });

            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "AOR", Descrizione = "Ass. ordinario. Circ. n. 170/2017. " });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "AOA", Descrizione = "Ass. ordinario FSBA. Circ. n. 20/2019. " });

            // AGGIUNTI MV
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MV2", Descrizione = "Congedo parentale di cui all’articolo 23,comma 1, del DL n. 18 del 17 / 03 / 2020 riferito a figli di età non superiore a dodici anni.Circ.n. 45 / 2020 " });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MV3", Descrizione = "Congedo parentale di cui all’articolo 23, comma 5, del DL n. 18 del 17/03/2020, privo di limite di età, e riferito a figli con disabilità in situazione di gravità accertata ai sensi dell’articolo 4, comma 1, della L. n. 104/1992, iscritti a scuole di ogni ordine e grado o ospitati in centri diurni a carattere assistenziale. Circ. n. 45/2020 " });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MV4", Descrizione = "Estensione di cui all’articolo 24 del DL n. 18 del 17/03/2020 dei giorni di permesso previsti dall’articolo 33, commi 3 e 6, della L. n. 104/92; il codice identifica la fruizione giornaliera. Circ. n. 45/2020  " });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MV5", Descrizione = "Estensione di cui all’articolo 24 del DL n. 18 del 17/03/2020 dei giorni di permesso previsti dall’articolo 33, commi 3 e 6, della L 104/92; il codice identifica la fruizione oraria. Circ. n. 45/2020" });



            // AGGIUNTI MZ
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MZ2", Descrizione = "DL n. 30/2021 – art. 2 – Congedo 2021 per genitori. Circ. n. 63/2021" });

            // ALTRI CODICI
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "AUA", Descrizione = "Ammortizzatore Unico Alluvionati" });


            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "RA1", Descrizione = "Giorni/ore di permesso mensili di cui all’articolo 33, comma 3, della legge n.\r\n104/1992 per assistere coniuge, convivente di fatto, persona legata da unione civile,\r\nparenti e affini entro il terzo grado con disabilità grave. Circolare n.39/2023." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "MD1", Descrizione = "Congedo straordinario per assistere coniuge, convivente di fatto, persona legata da unione civile, parenti e affini entro il terzo grado con disabilità grave;" });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "XB3", Descrizione = "Permessi orari per figli con disabilità grave fino al terzo anno di vita del bambino di cui all’articolo 42, comma 1, del D. lgs n. 151/2001. Contribuzione figurativa su retribuzione convenzionale di cui all’articolo 35, comma 2, del D.lgs n. 151/2001." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "PG1", Descrizione = "Periodi di congedo parentale in modalità giornaliera indennizzatiin misura dell’80 per\r\ncento della retribuzione (Art.1, comma 359, della legge 29 dicembre 2022, n.197)\r\nnella misura di un mese fino al sesto anno di vita del bambino. Circolare n.45/2023." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "PG2", Descrizione = "Periodi di congedo parentale in modalità oraria indennizzati in misura dell’60 per\r\ncento della retribuzione (dell’80 per cento per il solo anno 2024) di cui all’articolo 1,\r\nco. 179, L. n. 213/2023 nella misura di un mese fino al sesto anno di vita del\r\nbambino. Circolare n. 57/2024." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "PG3", Descrizione = "Periodi di congedo parentale in modalità giornaliera indennizzati in misura del 60 per\r\ncento della retribuzione (dell’80 per cento per il solo anno 2024) di cui all’articolo 1,\r\nco. 179, L. n. 213/2023 nella misura di un mese fino al sesto anno di vita del\r\nbambino. Circolare n. 57/2024." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "PG4", Descrizione = "Periodi di congedo parentale in modalità oraria indennizzati in misura dell’80 per\r\ncento della retribuzione nella misura massima di tre mesi fino al sesto anno di vita\r\ndel bambino di cui all’articolo 34, comma 1 del D.Lgs. n. 151/2001 come modificato\r\ndalla legge n. 207/2024." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "PG5", Descrizione = "Periodi di congedo parentale in modalità giornaliera indennizzati in misura dell’80\r\nper cento della retribuzione nella misura massima di tre mesi fino al sesto anno di\r\nvita del bambino di cui all’articolo 34, comma 1 del D.Lgs. n. 151/2001 come\r\nmodificato dalla legge n. 207/2024." });
            LModelRicercaEventi.Add(new Uniemens.DialogRicerca.ModelRicerca { Codice = "QB5", Descrizione = "Permessi orari (disciplinati dall’art. 33, comma 6, della legge n. 104/1992) fruiti dal\r\nlavoratore con disabilità grave. Contribuzione figurativa su retribuzione\r\nconvenzionale di cui all’articolo 35, comma 2, del D.lgs. n. 151/2001. Circolare\r\nn.39/2023." });
            return LModelRicercaEventi;
        }
        //*****
        #region  DEFINIZIONE VERIFICHE
        private bool VerificaAnnoMeseUniemensdip(string annomese)
        {
            // A null or empty string is treated as invalid rather than throwing.
            if (String.IsNullOrEmpty(annomese)) return false;
            if (annomese.Length != 7) return false;
            // The regex is not anchored, but the length check above and the separator check below
            // together limit the accepted strings to the form "YYYY-MM", e.g. "2024-03".
            if (!Regex.IsMatch(annomese, @"\d\d\d\d-\d\d")) return false;
            // This check is needed because the pattern alone would also match the digits further
            // inside a longer string; with length 7 and the dash at index 4, positions 0–3 and 5–6
            // must be the digits the regex matched.
            if (annomese.Substring(4, 1) != "-") return false;
            // Convert.ToInt32 cannot fail here because the checks above guarantee four digits for
            // the year and two for the month.
            int anno = Convert.ToInt32(annomese.Substring(0, 4));
            // Years outside 2005–2040 are rejected, so "2004-12" fails even though it is well
            // formed.
            if (anno < 2005 || anno > 2040) return false;
            int mese = Convert.ToInt32(annomese.Substring(5, 2));
            // A month of "00" or above "12" is rejected; "2024-13" returns false.
            if (mese <= 0 || mese > 12) return false;
            return true;
        }
        #endregion
        #endregion
        #region CREA PANNELLO AZIENDA
        public void CreaPannelloUniemens()
        {
            // The panel is emptied before the buttons are added, so calling this method again does
            // not duplicate them.
            Pannello.Svuota();
            // The panel starts hidden; each button handler below hides it again before showing bridator
            // page.
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            StackPanelBoolProperty = true ;
            Pannello.AggiungiBottone("Settimane", RichiamoPannelloSettimane);
            Pannello.AggiungiBottone("Giorni", RichiamoPannelloGiorni);
            Pannello.AggiungiBottone("CIG", RichiamoPannelloCig);
            Pannello.AggiungiBottone("TFR", RichiamoPannelloTFR);
            Pannello.AggiungiBottone("Variazioni retributive", RichiamoPannelloVR);
            Pannello.AggiungiBottone("Mese precedente", RichiamoPannelloMP);
        }
        #endregion
        #region RICHIAMA PANNELLI UNIEMENS
        /// <summary>
        /// Metodo che richiama il pannello Settimane
        /// </summary>

        public void RichiamoPannelloSettimane()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            // The week events are loaded before the page is shown so that the page opens on
            // current data.
            CaricaEventiperSettimana();
            InfoPage.VediPage<UC.UCUniemensSettimane>(ListaUC,this);
        }
        /// <summary>
        /// Metodo che richiama il pannello Giorni
        /// </summary>
        public void RichiamoPannelloGiorni()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            // Same order as for the weeks: load the day events, then show the page.
            CaricaEventiperGiorno();
            InfoPage.VediPage<UC.UCUniemensGiorniVisualizza>(ListaUC, this);
        }
        /// <summary>
        /// Metodo che richiama il pannello CIG
        /// </summary>
        private void RichiamoPannelloCig()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UC.UCUniemensCIGVisualizza>(ListaUC, this);
        }
        /// <summary>
        /// Metodo che richiama il pannello TFR
        /// </summary>
        private void RichiamoPannelloTFR()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UC.UCUniemensTFR>(ListaUC, this);
        }
        /// <summary>
        /// Metodo che richiama il pannello DATI RETRIBUTIVI
        /// </summary>
        private void RichiamoPannelloVR()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            // The causal list is built only once and kept for later openings of the panel; if it
            // already exists it is not rebuilt, so a list set elsewhere is kept as it is.
            if (LUniemensVariazioniCausali == null)
            {
                LUniemensVariazioniCausali = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                // The Id values run 1 to 8 in the same order as the entries.
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 1, Codice = "AUMIMP", Descrizione = "Aumento imponibile" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 2, Codice = "AUMMAS", Descrizione = "Aumento quota impon. eccedente massimale" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 3, Codice = "DIMIMP", Descrizione = "Diminuzione imponibile per eventi" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 4, Codice = "DIMMAS", Descrizione = "Diminuzione quota impon eccedente massimale" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 5, Codice = "FERIE", Descrizione = "Fruizione delle ferie assoggettate" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 6, Codice = "ROL", Descrizione = "Fruizione dei permessi assoggettati" });
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 7, Codice = "IMPNEG", Descrizione = "Diminuzione imponibile errata corresponsione" });   // 19/04/2023 AGGIUNTO NUOVI CODICI
                LUniemensVariazioniCausali.Add(new Libreria.GestioneTabelle.Tabelle { Id = 8, Codice = "FRIBEN", Descrizione = "Recupero Fringe Benefits" });
            }

            InfoPage.VediPage<UC.UCUniemensVariazioniVisualizza>(ListaUC, this);
        }

        /// <summary>
        /// Metodo che richiama il pannello MESE PRECEDENTE
        /// </summary>
        private void RichiamoPannelloMP()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;


            InfoPage.VediPage<UC.UCUniemensMesePrecVisualizza>(ListaUC, this);
        }
        #endregion

        private string DataUniemens(DateTime data)
        {
             // Produces ISO-style "yyyy-MM-dd" independent of the current culture; for 5 March
             // 2024 the result is "2024-03-05".
             return data.Year.ToString("0000") + "-" + data.Month.ToString("00") + "-" + data.Day.ToString("00");
        }

        #endregion

    }


}
