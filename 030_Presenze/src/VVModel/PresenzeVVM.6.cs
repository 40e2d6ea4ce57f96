using Controlli;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Presenze.DataAccess;
using Presenze.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using GestioneAnagrafica;
using Main.DataAccess;

namespace Presenze.VVModel
{
    public partial class PresenzeVVM : ZENRELORModel
    {
        // Restituisce (se manca la crea) la presenza con il simbolo richiesto
        private Presenzecodici VerificaPresenzaCodiceGama(string codicepresenza)
        {
            Presenzecodici cpre= ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza);
            // Presenza inesistente
            if (cpre == null)
            {
                // Reloading the list after the insert keeps the next lookup from creating the same
                // code a second time.
                cpre = provider.AggiungiCodicePresenza(codicepresenza);
                ListaPresenzecodici = CaricaPresenzecodici();
            }
            return cpre;
        }

        // Aggiunge all'importazione la presenza (se manca la crea) con il valore richiesto
        private void VerificaPresenzaCodiceMovora(PresenzeImport presimport, string record, string codicepresenza)
        {
            // A null or empty code adds nothing to the import and creates no attendance code.
            if (String.IsNullOrEmpty(codicepresenza))
                return;

            Presenzecodici cpre = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza);
            // Presenza inesistente
            if (cpre == null)
                cpre = provider.AggiungiCodicePresenza(codicepresenza);

            // Fixed-width record: columns 32-33 hold the integer part and 34-35 the hundredths, so
            // "0730" gives 7 + 30/100 = 7.30. A record shorter than 36 characters or with
            // non-digit text there throws.
            decimal valore = Convert.ToDecimal(record.Substring(32, 2)) + Convert.ToDecimal(record.Substring(34, 2)) / 100;

            PresenzeGestioneCodici global = new PresenzeGestioneCodici();
            global.CodicePresenza = cpre;
            global.Valore = valore;

            presimport.PresenzeCodici.Add(global);
        }

        private void VerificaPresenzaCodiceFestivoMovora(PresenzeImport presimport, int idpresenza)
        {
            // The code is taken by id with no creation fallback: if the id is not in the list, a
            // row with a null code and no value is added.
            Presenzecodici cpre = ListaPresenzecodici.FirstOrDefault(z => z.Id == idpresenza);

            PresenzeGestioneCodici global = new PresenzeGestioneCodici();
            global.CodicePresenza = cpre;

            presimport.PresenzeCodici.Add(global);
        }

        #region stampe statistiche

        private bool CanStampaStatistiche()
        {
            // Statistics need a chosen attendance code, since bridator id and description are used
            // without a null check below.
            if (CodicePresenzaStatistica == null)
                return false;
            else
                return true;
        }

        // Richiama la stampa delle statistiche
        private void StampaStatistiche()
        {
            // Verifica che la data di inizio sia minore di quella di fine
            if (!DallaDataStatistica.IsNullOrZero() && !AllaDataStatistica.IsNullOrZero())
            {
                // Only rejects start after end; equal dates are accepted as a one-day range.
                if (DallaDataStatistica.Value > AllaDataStatistica)
                {
                    MessageBox.Show("Attenzione la data di inizio non può essere maggiore della data di fine.", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // Verifica che le date siano entrambe presenti o entrambe assenti
            if (!DallaDataStatistica.IsNullOrZero() && AllaDataStatistica.IsNullOrZero())
            {
                MessageBox.Show("Attenzione verificare le date.", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (DallaDataStatistica.IsNullOrZero() && !AllaDataStatistica.IsNullOrZero())
            {
                MessageBox.Show("Attenzione verificare le date.", InfoGlobali.TitoloMessaggio);
                return;
            }

            // Crea i dati per la stampa
            ObservableCollection<StatistichePresenze> listadati = provider.GetCaricaStatistiche(AziendaCorrente.Id, AnnoCorrente, MeseStatisticaCorrente, CodicePresenzaStatistica.Id,
                                                                                                  DipendenteCorrenteStatistica?.IdRapporto ?? 0, DallaDataStatistica, AllaDataStatistica);

            // Creo la lista dei parametri
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport p = new ParametriReport();
            p.Nome = "Intestazione";
            p.Valore = "Statistiche presenze anno " + AnnoCorrente.ToString() + " codice presenza " + CodicePresenzaStatistica.Codice + " " + CodicePresenzaStatistica.Descrizione;
            listaparametri.Add(p);

            // Crea la finestra di anteprima
            ElsatixRepo wpftest = new ElsatixRepo("Presenze", listadati, "PresenzeStatistiche.rdlc", listaparametri);
            wpftest.ShowDialog();

        }

        // Richiama la stampa del riepilogo
        private void StampaRiepilogo()
        {
            // Verifica che la data di inizio sia minore di quella di fine
            if (!DallaDataStatistica.IsNullOrZero() && !AllaDataStatistica.IsNullOrZero())
            {
                if (DallaDataStatistica.Value > AllaDataStatistica)
                {
                    MessageBox.Show("Attenzione la data di inizio non può essere maggiore della data di fine.", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // Verifica che le date siano entrambe presenti o entrambe assenti
            if (!DallaDataStatistica.IsNullOrZero() && AllaDataStatistica.IsNullOrZero())
            {
                MessageBox.Show("Attenzione verificare le date.", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (DallaDataStatistica.IsNullOrZero() && !AllaDataStatistica.IsNullOrZero())
            {
                MessageBox.Show("Attenzione verificare le date.", InfoGlobali.TitoloMessaggio);
                return;
            }

            // Crea i dati per la stampa
            ObservableCollection<RiepilogoPresenze> listadati = provider.GetCaricaRiepilogo(AziendaCorrente.Id,
                                                                                    CodicePresenzaStatistica, DipendenteCorrenteStatistica?.IdRapporto ?? 0,
                                                                                    DallaDataStatistica, AllaDataStatistica);

            // Creo la lista dei parametri
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport p = new ParametriReport();
            p.Nome = "Intestazione";
            // Requires both dates: the checks above let both be empty through, and then Value on
            // the start date throws on a null value.
            p.Valore = "Riepilogo presenze dal " + DallaDataStatistica.Value.ToShortDateString() + " al " + AllaDataStatistica.ToShortDateString();
            // The summary accepts no attendance code, unlike the statistics print, so the code
            // text is appended only when one is set.
            if (CodicePresenzaStatistica != null)
            {
                p.Valore += " codice presenza " + CodicePresenzaStatistica.Codice + " " + CodicePresenzaStatistica.Descrizione;
            }
            listaparametri.Add(p);

            // Crea la finestra di anteprima
            ElsatixRepo wpftest = new ElsatixRepo("Presenze", listadati, "RiepilogoStatistiche.rdlc", listaparametri);
            wpftest.ShowDialog();
        }

        #endregion

        #region gestione pannello selezione

        // Crea il pannello di selezione per il video principale per la gestione
        public void CreaPannello()
        {
            // The panel is emptied and rebuilt on every call, so buttons never pile up across
            // repeated calls such as the one in Esci.
            Pannello.Svuota();
            Pannello.AggiungiBottone("Gestione", RichiamoGestione);
            Pannello.AggiungiBottone("Elenco dipendenti",RichiamoElencoDipendenti);
            Pannello.AggiungiBottone("Importazione", RichiamoImportazione);
            Pannello.AggiungiBottone("Importazione altri", RichiamoImportazioneAltri);
            Pannello.AggiungiBottone("Stampe", RichiamoStampe);
            Pannello.AggiungiBottone("Statistiche",RichiamoStatistiche);
            // Job-order and accounting export/import buttons appear only for these two licence
            // values.
            if (InfoGlobali.LicenzaUso == "826" || InfoGlobali.LicenzaUso == "9999")
            {
                Pannello.AggiungiBottone("Gestione commesse", RichiamoGestioneCommesse);
                Pannello.AggiungiBottone("Stampe commesse", RichiamoStampeCommesse);
                Pannello.AggiungiBottone("Esportazione esolver", RichiamoEsportazioneEsolver);
                Pannello.AggiungiBottone("Import.commesse esolver", RichiamoImportazioneEsolver);
            }
            Pannello.AggiungiBottone("Crea eventi da presenze", RichiamoCreazioneEventi);

            // No button is shown as active after a rebuild.
            Pannello.BottoneAttivo = "";
            if (Pannello.Visibility != Visibility.Visible)
                Pannello.Visibility = Visibility.Visible;
        }

        // Richiama gestione presenze
        private void RichiamoGestione()
        {
            GestioneUC = EGestioneUC.Normale;
            // The page is shown before the employee list loads, and the current employee is
            // cleared so no earlier selection stays on the refreshed list.
            Libreria.InfoPage.VediPage<UCPresenzeGestione>(ListaUC, this);
            // Carica lista dipendenti
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            DipendenteCorrente = null;
        }

        // Richiama elenco dipendenti
        private void RichiamoElencoDipendenti()
        {
            GestioneUC = EGestioneUC.DaElenco;
            // Carica lista dipendenti
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            // Carica lista elenco dipendenti
            ListaElencoDipendenti = provider.GetCaricaElencoDipedenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            // The default view is fetched again because the collection is replaced; a filter set
            // on the earlier view is not carried over.
            ListaElencoDipendentiView = CollectionViewSource.GetDefaultView(ListaElencoDipendenti);

            Libreria.InfoPage.VediPage<UCPresenzeElencoDipendenti>(ListaUC, this);
        }

        // Carica la page della gestione presenze
        public void VediPageUCPresenzeGestione()
        {
            Libreria.InfoPage.VediPage<UCPresenzeGestione>(ListaUC, this);
            // Loading attendance and days is skipped when the top page is not the management page.
            UCPresenzeGestione tmp = ListaUC.Peek() as UCPresenzeGestione;
            if (tmp == null)
                return;
            CaricaPresenze();
            tmp.CaricaGiorni(tmp.griglia);
        }

        // Restituisce true o false in base a se il dipendente in elenco è da visualizzare
        private bool ListaElencoDipendentiFiltroDati(object item)
        {
            Dipendenti dip = (Dipendenti)item;
            // With no filter text every employee is hidden, not shown.
            if (dip == null || DescrizElencoDipendentiFiltro == null)
                return false;

            // Case-insensitive substring match on the name; a null Nome throws here.
            return dip.Nome.ToUpper().Contains(DescrizElencoDipendentiFiltro.ToUpper());
        }

        #region Richiama varie pagine

        // Richiama importazione
        private void RichiamoImportazione()
        {
            Libreria.InfoPage.VediPage<UCPresenzeImportazione>(ListaUC, this);

        }
        // Richiama importazione altri
        private void RichiamoImportazioneAltri()
        {
            Libreria.InfoPage.VediPage<UCPresenzeImportazioneAltri>(ListaUC, this);

        }


        // Richiama la pagina delle stampe
        private void RichiamoStampe()
        {
            Libreria.InfoPage.VediPage<UCPresenzeGestioneStampa>(ListaUC, this);
        }

        // Richiama la pagina delle statistiche
        private void RichiamoStatistiche()
        {
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            // Selects the first code so the statistics print starts enabled; with an empty list it
            // stays null and the print is disabled.
            CodicePresenzaStatistica = ListaPresenzecodici.FirstOrDefault();
            
            Libreria.InfoPage.VediPage<UCPresenzeStatistiche>(ListaUC, this);
        }


        // Richiama gestione commesse
        private void RichiamoGestioneCommesse()
        {
            GestioneUC = EGestioneUC.Normale;
            Libreria.InfoPage.VediPage<UCPresenzeGestioneCommesse>(ListaUC, this);
            // Carica lista dipendenti
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            // Carica lista commesse
            ListaCommesse = provider.GetCaricaCommesse(AziendaCorrente.Id);
            DipendenteCorrente = null;
        }

        // Richiama la pagina di stampa commesse
        private void RichiamoStampeCommesse()
        {
            Libreria.InfoPage.VediPage<UCPresenzeGestioneStampaCommesse>(ListaUC, this);
            // Carica lista dipendenti
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            // Carica lista commesse
            ListaCommesse = provider.GetCaricaCommesse(AziendaCorrente.Id);
            DipendenteCorrente = null;
            // Imposta la data inizio e la data di fine in automatico
            DataInizio = new DateTime(AnnoCorrente, MeseCorrente, 1);
            // Last day of the month: first of the next month minus one day, e.g. 1 Feb 2024 gives
            // 29 Feb 2024.
            DataFine = DataInizio.AddMonths(1).AddDays(-1);
        }

        #endregion RichiamoVariePagine


        // Pagina esportazione esolver
        private void RichiamoEsportazioneEsolver()
        {
            // Apre finestra richiesta percorso
            string nomefile = Varie.SalvaFile("esolver", "txt");

            if (String.IsNullOrEmpty(nomefile))
                return;

            provider.EsportazioneEsolver(AziendaCorrente.Id, AnnoCorrente, MeseCorrente, nomefile);
            MessageBox.Show("Fine esportazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }

        // Pagina importazione esolver
        private void RichiamoImportazioneEsolver()
        {
            // Apre finestra richiesta percorso
            string[] nomefile = Varie.SceltaFile("txt");

            // A cancelled dialog or no selection ends the import; only the first chosen file is
            // used.
            if (nomefile == null || nomefile.Count() == 0)
                return;

            string path = nomefile[0];

            provider.ImportazioneEsolver(path);
            MessageBox.Show("Fine importazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }

        // creazione eventi
        private void RichiamoCreazioneEventi()
        {
            // Events are created for the current company, year and month; zero is shown as "no
            // events to create".
            int cnt = provider.CreazioneEventi((short)AziendaCorrente.Id, AnnoCorrente, MeseCorrente);
            if (cnt > 0)
                MessageBox.Show("Creati " + cnt.ToString() + " eventi ",InfoGlobali.TitoloMessaggio);
            else
                MessageBox.Show("Non risultano eventi da creare", InfoGlobali.TitoloMessaggio);
        }
        

        #endregion gestione pannello selezione

        // Richiama tasto ricerca aziende
        public void RicercaAziende()
        {
            // Cerca azienda
            WPFRicercaAzienda c = new WPFRicercaAzienda();
            Aziende a = c.ShowDialog();
            if (a == null)
                return;
            // The global company is updated and users refreshed before AziendaCorrente is set on
            // this model.
            InfoGlobali.IdAziendaCorrente =(short)a.Id;
            InfoGlobali.AziendaCorrente = a.RagionprineVane;
            CambioAziendaProvider cambio = new CambioAziendaProvider();
            cambio.AggiornaUtenti();
            // Imposta azienda corrente per gestione
            AziendaCorrente = a;
        }

        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("Presenze");
        }

        public void Esci()
        {
            // The page on top is read before closing so bridator totals can be cleared once it leaves.
            UserControl uc = ListaUC.Peek();

            if (uc is UCPresenzeGestione)
            {
                if (ListaTotali != null)
                    ListaTotali.Clear();
            }
            Libreria.InfoPage.EsciPage(ListaUC);
            // After closing, the page now on top is checked; if it is the employee list, bridator data
            // is reloaded.
            uc = ListaUC.Peek();
            if (uc is UCPresenzeElencoDipendenti)
                ListaElencoDipendenti = provider.GetCaricaElencoDipedenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);

            // The side panel is rebuilt after every exit.
            CreaPannello();
        }
    }
}
