using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Main.DataAccess;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Aziende.VVModel
{
    public partial class AziendeVVM : ZENRELORModel
    {
        public void RicercaAziende()
        {
            // Switching company is refused while the Primanota tab is open, and nothing else in
            // this method runs in that case.
            if (MainWindow.RicercaTabItem("Primanota"))
            {
                MessageBox.Show("Chiudere prima la Prima nota", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            // The company shown before the dialog opens is kept so that ControlloUltimoNumero
            // works on the previous company, not on the one just chosen.
            var azcorr = AziendaCorrente;

            var wricAziende = new WPFRicercaAzienda();
            var result = wricAziende.ShowDialog();
            if (result == null)
                return;

            // Globals are set before the activities are loaded and before CaricaDatiAzienda, which
            // reads IdAziendaCorrente.
            InfoGlobali.IdAziendaCorrente = (short)result.Id;
            InfoGlobali.AziendaCorrente = result.RagionprineVane;
            var cambioazAzienda = new CambioAziendaProvider();
            LAziendeAttivita = provider.GetAziendeAttivita(result.Id);
            if (LAziendeAttivita.Count != 0)
            {
                // The current activity is kept when it belongs to the chosen company. Otherwise,
                // or when none is set, the activity with the lowest Codice becomes current. A
                // company with no activities leaves IdAttivitaCorrente untouched.
                if (InfoGlobali.IdAttivitaCorrente == null
                    || LAziendeAttivita.FirstOrDefault(x => x.Id == InfoGlobali.IdAttivitaCorrente) == null)
                    InfoGlobali.IdAttivitaCorrente = LAziendeAttivita.OrderBy(o => o.Codice).First().Id;
            }
            cambioazAzienda.AggiornaUtenti();
            // Company data is reloaded and CambiaAnagraficaAziendaEvent raised only when no
            // company was loaded or the chosen Id differs. Choosing the same company again keeps
            // the data already in memory.
            if (AziendaCorrente == null || InfoGlobali.IdAziendaCorrente == null || Libreria.InfoGlobali.IdAziendaCorrente!.Value != AziendaCorrente.Id)
            {
                CaricaDatiAzienda(InfoGlobali.IdAziendaCorrente!.Value);
                CambiaAnagraficaAzienda();
            }
            ControlloUltimoNumero(azcorr);
            // The company page is shown only when some page is already on the stack.
            if (ListaUC.Count() != 0)
                InfoPage.CambiaPage<UCAziende>(ListaUC, this);
            Pannello.BottoneAttivo = "Anagrafica";
        }

        private void AggiornaAziende()
        {
            // The code is checked for duplicates only on insert, when Id is 0. An edit keeps
            // whatever code it has.
            if (AziendaCorrente!.Id == 0)
            {
                //Controllo se il codice è già in uso
                if (provider.CodiceAziendaEsiste(AziendaCorrente.Codice))
                {
                    MessageBox.Show("Impossibile effettuare l'inserimento della nuova azienda. Il codice risulta già presente, cambiarlo e riprovare",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
            }
            provider.AggiornaAzienda(AziendaCorrente);
            // The saved panel state decides the next step: false leaves the page, and true stays
            // on it with the panel enabled.
            StackPanelBoolProperty = ValoredUCPannello(PannelloAttivo);
            Pannello.IsEnabled = true;
            if (!StackPanelBoolProperty)
                Esci();
        }

        private bool CanAggiornaAziende()
        {
            if (AziendaCorrente == null ||
                 AziendaCorrente.Anagrafica == null)
                return false;
            // A natural person needs a Cognome and any other subject needs a RagionprineVane. This
            // follows TipoSoggetto.
            if (Varie.PersonaFisica(AziendaCorrente.Anagrafica.TipoSoggetto))
                return (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.Cognome));
            else
                return (!string.IsNullOrEmpty(AziendaCorrente.Anagrafica.RagionprineVane));
        }

        //Cancella Aziende
        private void CancellaAziende()
        {
            // The reference is taken before deletion so ControlloUltimoNumero still receives the
            // deleted company.
            Aziende.Model.Aziende azcor = AziendaCorrente;
            if (MessageBox.Show("Confermi la cancellazione dell'azienda e di tutte le tabelle collegate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAzienda(AziendaCorrente);

            ControlloUltimoNumero(azcor);
            UserControl uc = null;
            if (ListaUC.Count() > 1)
            {
                // Pages are popped until the top of the stack is not null. This runs only when
                // more than one page is open.
                while (uc == null)
                {
                    InfoPage.EsciPage(ListaUC);
                    uc = ListaUC.Peek();
                }
            }
            // The current Id is reset to 0 before the search dialog opens. If the dialog is
            // cancelled, it stays 0 and the page is closed below.
            InfoGlobali.IdAziendaCorrente = 0;
            RicercaAziende();
            
            if (InfoGlobali.IdAziendaCorrente == 0)
                ChiudiPage();
        }

        private bool CanCancellaAziende()
        {
            if (AziendaCorrente == null)
                return false;

            return AziendaCorrente.Id != 0;
        }

        /* Cespiti Specifiche */
        public void CaricaLCespitiSpecieGruppi()
        {
            if (AziendaAttivitaCorrente == null)
                return;
            // The chosen specie is saved before LCespitiSpecieGruppi is cleared and put back
            // afterwards. An empty instance stands in when none is set, and bridator Id of 0 skips the
            // restore.
            Aziende.Model.CespitiGruppi cespiteSpecie = new Aziende.Model.CespitiGruppi();
            if (AziendaAttivitaCorrente.CespitiSpecie != null)
                cespiteSpecie = AziendaAttivitaCorrente.CespitiSpecie;
            if (AziendaAttivitaCorrente.CespitiGruppo != null)
            {
                LCespitiSpecieGruppi.Clear();
                foreach (var item in LCespitiSpecie)
                {
                    // Only the species whose parent is the current group are kept. With no group
                    // set, the list is left as it was.
                    if (item.IdParent.Id == AziendaAttivitaCorrente.CespitiGruppo.Id)
                        LCespitiSpecieGruppi.Add(item);
                }
            }
            // Restores the specie only when it was a stored one, with a nonzero Id.
            if (cespiteSpecie.Id != 0)
                AziendaAttivitaCorrente.CespitiSpecie = cespiteSpecie;
        }

        private void CambiaAnagraficaAzienda()
        {
            if (CambiaAnagraficaAziendaEvent != null)
                CambiaAnagraficaAziendaEvent(this, EventArgs.Empty);
        }

        //Domiciliazioni degli atti(Rappresentante legale)
        private void DomicAttiAziende()
        {
            WPFRicercaAnagrafica wanagrafica = new WPFRicercaAnagrafica();
            var result = wanagrafica.ShowDialog();
            if (result == null)
                return;

            AziendaCorrente!.DomiciliazioneAtti = GestioneAnagraficaProvider.GetAnagrafica(result.Id);
            AziendaCorrente.RagSocDomiciliazioneAtti = AziendaCorrente.DomiciliazioneAtti.RagionprineVane;
        }

        private void CancDomicAttiAziende()
        {
            AziendaCorrente!.DomiciliazioneAtti = null;
            AziendaCorrente.RagSocDomiciliazioneAtti = "";
        }

        private bool CanCancDomicAttiAziende()
        {
            if (AziendaCorrente == null)
                return false;
            if (AziendaCorrente.DomiciliazioneAtti == null)
                return false;
            return (AziendaCorrente.DomiciliazioneAtti!.Id != 0);
        }

        /**** Pannello Carica Sociale ****/
        public void CaricaDatiAziendeCS()
        {
            LAziendeCS = provider.GetAziendeCS(AziendaCorrente!.Id);
            // The default view is shared by every control bound to LAziendeCS, so a filter set on
            // it applies to all of them.
            LAziendeCSView = CollectionViewSource.GetDefaultView(LAziendeCS);
        }

        private void NuovoAziendeCS()
        {
            // A new office gets an empty Anagrafica, since CanAggiornaAziendeCS needs one to test
            // RagionprineVane.
            AziendaCorrenteCS = new Aziende.Model.Aziendecarichprinevani();
            AziendaCorrenteCS.IdAzienda = AziendaCorrente!.Id;
            AziendaCorrenteCS.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            VediPageAziendeCS();
            StackPanelBoolProperty = false;
        }

        public void VediPageAziendeCS()
        {
            if (AziendaCorrenteCS!.Id != 0)
                AziendaCorrenteCS = provider.GetAziendaCSDettaglio(AziendaCorrenteCS.Id);
            InfoPage.VediPage<UCAziendeCarichprineVani>(ListaUC, this);
            // The side panel is hidden while a corporate office is edited.
            Pannello.Visibility = Visibility.Collapsed;
        }

        private void AggiornaAziendeCS()
        {
            provider.AggiornaAziendaCS(AziendaCorrenteCS);
            Esci();
        }

        private bool CanAggiornaAziendeCS()
        {
            if (AziendaCorrenteCS == null ||
                 AziendaCorrenteCS.Anagrafica == null)
                return false;

            return (!string.IsNullOrEmpty(AziendaCorrenteCS.Anagrafica.RagionprineVane));
        }

        private void CancellaAziendeCS()
        {
            if (MessageBox.Show("Confermi la cancellazione della carica sociale?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAziendaCS(AziendaCorrenteCS);
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeCS()
        {
            if (AziendaCorrenteCS == null)
                return false;

            return AziendaCorrenteCS.Id != 0;
        }

        bool LAziendeCSViewFiltroDescrizione(object item)
        {
            Aziende.Model.Aziendecarichprinevani az = (Aziende.Model.Aziendecarichprinevani)item;
            // With no filter text, every row is hidden, because the method returns false rather
            // than true.
            if (az == null || DescrizFiltroCS == null)
                return false;

            // The match is case-insensitive and can occur anywhere in the text, for example "ros"
            // matches "Rossi Srl".
            return (az.RagionprineVane.ToUpper().Contains(DescrizFiltroCS!.ToUpper()));
        }

        /**** Pannello Dati Annuali ****/
        public void CaricaDatiAziendeDA()
        {
            LAziendeDA = provider.GetAziendeDA(AziendaCorrente!.Id);
        }

        private void NuovoAziendeDA()
        {
            AziendaCorrenteDA = new Aziende.Model.Aziendedatiannuali();
            AziendaCorrenteDA.Azienda = AziendaCorrente;
            AziendaCorrenteDA.IdAzienda = AziendaCorrente!.Id;
            AziendaCorrenteDA.swComunicazioneIvaAnnuale = false;
            AziendaCorrenteDA.swModello11Autonomo = false;
            VediPageAziendeDA();
        }

        public void VediPageAziendeDA()
        {
            // A stored record is cloned, so edits do not reach the list item until the save
            // reloads it. New records, with Id 0, are edited in place.
            if (AziendaCorrenteDA!.Id != 0)
                AziendaCorrenteDA = AziendaCorrenteDA.Clone() as Aziende.Model.Aziendedatiannuali;
            InfoPage.VediPage<UCAziendeDatiAnnuali>(ListaUC, this);
            // The active panel is registered once, with false, meaning that a save leaves the
            // page.
            if (!ExistsdUCPannello(PannelloAttivo))
                dctUCPannello.Add(PannelloAttivo, false);
        }

        private void AggiornaAziendeDA()
        {
            if (AziendaCorrenteDA!.Id == 0)
            {
                // Only one set of yearly data is allowed per year. This is checked only on insert,
                // against the list already loaded.
                Aziende.Model.Aziendedatiannuali az = LAziendeDA.FirstOrDefault(z => z.Anno == AziendaCorrenteDA.Anno);
                if (az != null)
                {
                    MessageBox.Show("Attenzione esistono già i dati per questo anno.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            provider.AggiornaAziendaDA(AziendaCorrenteDA);
            Esci();
        }

        private bool CanAggiornaAziendeDA()
        {
            if (AziendaCorrenteDA == null)
                return false;

            // Anno 0 means no year has been entered yet, so saving stays disabled.
            return AziendaCorrenteDA.Anno != 0;
        }

        private void CancellaAziendeDA()
        {
            if (MessageBox.Show("Confermi la cancellazione dei dati annuali?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAziendaDA(AziendaCorrenteDA);
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeDA()
        {
            if (AziendaCorrenteDA == null)
                return false;

            return AziendaCorrenteDA.Id != 0;
        }

        /* Conti correnti */
        public void CaricaDatiAziendeCC()
        {
            // Bank accounts belong to the company's Anagrafica, not to the company Id as the other
            // lists do.
            LAziendeCC = provider.GetAziendeCC(AziendaCorrente!.Anagrafica.Id);
        }

        private void NuovoAziendeCC()
        {
            // A new account is tied to the company's Anagrafica, the same key CaricaDatiAziendeCC
            // reads by.
            AziendaCorrenteCC = new Aziende.Model.Conticorrenti();
            AziendaCorrenteCC.Anagrafica = AziendaCorrente!.Anagrafica;
            VediPageAziendeCC();
            StackPanelBoolProperty = false;
        }

        public void VediPageAziendeCC()
        {
            if (AziendaCorrenteCC!.Id != 0)
                AziendaCorrenteCC = AziendaCorrenteCC.Clone() as Aziende.Model.Conticorrenti;
            InfoPage.VediPage<UCAziendeContiCorrenti>(ListaUC, this);
            if (!ExistsdUCPannello(PannelloAttivo))
                dctUCPannello.Add(PannelloAttivo, false);
        }

        private void AggiornaAziendeCC()
        {
            // Codes shorter than 27 characters are rejected before the checksum test. Longer codes
            // go on to ControlloIban.
            if (AziendaCorrenteCC!.Iban.Length < 27)
            {
                MessageBox.Show("Attenzione lunghezza iban errata. Correggere e riprovare", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                return;
            }
            // Runs only after the length check has passed.
            if (!Varie.ControlloIban(AziendaCorrenteCC.Iban))
            {
                MessageBox.Show("Attenzione il codice iban risulta sbagliato. Correggere e riprovare", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                return;
            }
            provider.AggiornaAziendaCC(AziendaCorrenteCC);
            Esci();
        }

        private bool CanAggiornaAziendeCC()
        {
            if (AziendaCorrenteCC == null)
                return false;

            return !string.IsNullOrEmpty(AziendaCorrenteCC.Iban);
        }

        private void CancellaAziendeCC()
        {
            if (MessageBox.Show("Confermi la cancellazione dei conto corrente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAziendaCC(AziendaCorrenteCC);
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeCC()
        {
            if (AziendaCorrenteCC == null)
                return false;

            return AziendaCorrenteCC.Id != 0;
        }

        /****Pannello cantieri****/
        public void CaricaDatiAziendeCantieri()
        {
            LAziendeCantieri = provider.GetAziendeCantieri(AziendaCorrente!.Id);
        }

        private void NuovoAziendeCantieri()
        {
            AziendaCantiereCorrente = new Aziende.Model.Aziendecantieri();
            AziendaCantiereCorrente.Azienda = AziendaCorrente;
            VediPageAziendeCantieri();
            StackPanelBoolProperty = false;
        }

        public void VediPageAziendeCantieri()
        {
            if (AziendaCantiereCorrente!.Id != 0)
                AziendaCantiereCorrente = AziendaCantiereCorrente.Clone() as Aziende.Model.Aziendecantieri;
            InfoPage.VediPage<UCAziendeCantieri>(ListaUC, this);
        }

        private void AggiornaAziendeCantieri()
        {
            provider.AggiornaAziendaCantiere(AziendaCantiereCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeCantieri()
        {
            if (AziendaCantiereCorrente == null)
                return false;

            return (!string.IsNullOrEmpty(AziendaCantiereCorrente.Descrizione));
        }

        private void CancellaAziendeCantieri()
        {
            if (MessageBox.Show("Confermi la cancellazione del cantiere?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAziendaCantiere(AziendaCantiereCorrente);
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeCantieri()
        {
            if (AziendaCantiereCorrente == null)
                return false;

            return AziendaCantiereCorrente.Id != 0;
        }

        public void CaricaDatiAziendeAppalti()
        {
            LAziendeAppalti = provider.GetAziendeAppalti(AziendaCorrente!.Id);
        }

        private void NuovoAziendeAppalti()
        {
            AziendaCorrenteAppalto = new Aziende.Model.Aziendeappalto();
            AziendaCorrenteAppalto.Azienda = AziendaCorrente;
            VediPageAziendeAppalti();
            CreaPannelloAziende(TipoPannello.Appalti);
            StackPanelBoolProperty = false;
        }

        public void VediPageAziendeAppalti()
        {
            // With no appalto selected, the one whose Commesse contain the current commessa is
            // taken. No page is shown in this case.
            if (AziendaCorrenteAppalto == null)
            {
                AziendaCorrenteAppalto = LAziendeAppalti.FirstOrDefault(x => x.Commesse.Count(c => c.Id == AziendaAppaltoCommessaCorrente!.Id) > 0);
            }
            else
            {
                if (AziendaCorrenteAppalto.Id != 0)
                    AziendaCorrenteAppalto = AziendaCorrenteAppalto.Clone() as Aziende.Model.Aziendeappalto;
                // The contracting body's Anagrafica is loaded when EnteAppaltante has a value.
                // Otherwise a blank one is created so the address control has something to bind
                // to.
                if (AziendaCorrenteAppalto.EnteAppaltante == null)
                {
                    AziendaCorrenteAppalto.AnagraficaEnteAppaltante = new GestioneAnagrafica.Model.Anagrafica();
                }
                else
                {
                    AziendaCorrenteAppalto.AnagraficaEnteAppaltante =
                        GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrenteAppalto.EnteAppaltante.Value);
                }

                InfoPage.VediPage<UCAziendeAppalti>(ListaUC, this);
                // The page just pushed is the top of ListaUC. Bridator address control receives bridator
                // lists and data context here, and AggiornaAziendeAppalti later reads them back.
                ucappalto = ListaUC.Peek() as UCAziendeAppalti;
                ucappalto.AnagrafeAppaltante.CmbTipoindirizzo.ItemsSource = provider.GetTipiIndirizzi();
                ucappalto.AnagrafeAppaltante.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();
                ucappalto.AnagrafeAppaltante.CmbComuneLegale.ItemsSource = RicercaComuneProvider.ListaComuni;
                ucappalto.AnagrafeAppaltante.DataContext = AziendaCorrenteAppalto.AnagraficaEnteAppaltante;
                // Contracts register their panel with true, so a save stays on the page to allow
                // editing of job orders.
                StackPanelBoolProperty = true;
                CreaPannelloAziende(TipoPannello.Appalti);
                PannelloAttivo = "Appalti/commesse";
                if (!ExistsdUCPannello(PannelloAttivo))
                    dctUCPannello.Add(PannelloAttivo, true);
            }
        }

        private void AggiornaAziendeAppalti()
        {
            // The body's data is read back from the control, which holds the edited instance.
            AziendaCorrenteAppalto!.AnagraficaEnteAppaltante = ucappalto!.AnagrafeAppaltante.DataContext as GestioneAnagrafica.Model.Anagrafica;
            // The subject type is always forced to "05" before saving.
            AziendaCorrenteAppalto.AnagraficaEnteAppaltante!.TipoSoggetto = "05";
            provider.AggiornaAziendaAppalti(AziendaCorrenteAppalto);
            StackPanelBoolProperty = ValoredUCPannello(PannelloAttivo);
            if (!StackPanelBoolProperty)
                Esci();
        }

        private bool CanAggiornaAziendeAppalti()
        {
            if (AziendaCorrenteAppalto == null)
                return false;

            return (!string.IsNullOrEmpty(AziendaCorrenteAppalto.Descrizione));
        }

        private void CancellaAziendeAppalti()
        {
            if (MessageBox.Show("Confermi la cancellazione dell'appalto e di tutte le tabelle collegate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAziendaAppalti(AziendaCorrenteAppalto);
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeAppalti()
        {
            if (AziendaCorrenteAppalto == null)
                return false;

            return AziendaCorrenteAppalto.Id != 0;
        }

        public void CaricaDatiAziendeAppaltiCommesse()
        {
            LAziendeAppaltiCommesse = provider.GetAziendeAppaltiCommesse(AziendaCorrenteAppalto!.Id);
            CasseEdili = provider.GetCasseEdiliAzienda();
        }

        private void NuovoAziendeAppaltiCommesse()
        {
            // The next code is taken per company. The cast to byte keeps only the low 8 bits, so
            // 300 would become 44.
            short cod = provider.CodiceCommessa(AziendaCorrente!.Id);
            AziendaAppaltoCommessaCorrente = new Aziende.Model.Aziendeappaltocommessa();
            AziendaAppaltoCommessaCorrente.Appalto = AziendaCorrenteAppalto;
            AziendaAppaltoCommessaCorrente.Trasferta = false;
            AziendaAppaltoCommessaCorrente.Interinale = false;
            AziendaAppaltoCommessaCorrente.Subappalto = false;
            AziendaAppaltoCommessaCorrente.CodiceCantiere = (byte)cod;
            VediPageAziendeAppaltiCommesse();
            StackPanelBoolProperty = false;
        }

        public void VediPageAziendeAppaltiCommesse()
        {
            if (AziendaAppaltoCommessaCorrente!.Id != 0)
                AziendaAppaltoCommessaCorrente = AziendaAppaltoCommessaCorrente.Clone() as Aziende.Model.Aziendeappaltocommessa;
            InfoPage.VediPage<UCAziendeAppaltiCommesse>(ListaUC, this);
        }

        private void AggiornaAziendeAppaltiCommesse()
        {
            provider.AggiornaAziendaAppaltiCommesse(AziendaAppaltoCommessaCorrente);
            Esci();
        }

        private bool CanAggiornaAziendeAppaltiCommesse()
        {
            if (AziendaAppaltoCommessaCorrente == null)
                return false;

            return (!string.IsNullOrEmpty(AziendaAppaltoCommessaCorrente.Descrizione));
        }

        private void CancellaAziendeAppaltiCommesse()
        {
            if (MessageBox.Show("Confermi la cancellazione della commessa?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaAziendaAppaltiCommesse(AziendaAppaltoCommessaCorrente);
            InfoPage.EsciPage(ListaUC);
        }

        private bool CanCancellaAziendeAppaltiCommesse()
        {
            if (AziendaAppaltoCommessaCorrente == null)
                return false;

            return AziendaAppaltoCommessaCorrente.Id != 0;
        }

        public ObservableCollection<Tabelle> GetLSituazione()
        {
            ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
            // Entry Id 0 has an empty code and stands for no selection. Every list below starts
            // with it.
            lista.Add(new Tabelle { Id = 0, Codice = "", Descrizione = "" });
            lista.Add(new Tabelle { Id = 1, Codice = "1", Descrizione = "Normale attivita" });
            lista.Add(new Tabelle { Id = 2, Codice = "2", Descrizione = "Ripresa lavori" });
            lista.Add(new Tabelle { Id = 3, Codice = "3", Descrizione = "Sospensione" });
            lista.Add(new Tabelle { Id = 4, Codice = "4", Descrizione = "Cessazione" });
            lista.Add(new Tabelle { Id = 5, Codice = "5", Descrizione = "Senza dipendenti" });
            return lista;
        }

        public ObservableCollection<Tabelle> GetLAttivitaFino2007()
        {
            ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
            lista.Add(new Tabelle { Id = 0, Codice = "", Descrizione = "" });
            lista.Add(new Tabelle { Id = 1, Codice = "01", Descrizione = "Edilizia abitativa" });
            lista.Add(new Tabelle { Id = 2, Codice = "02", Descrizione = "Edilizia non abitativa" });
            lista.Add(new Tabelle { Id = 3, Codice = "03", Descrizione = "Manutenzione" });
            lista.Add(new Tabelle { Id = 4, Codice = "04", Descrizione = "Restauro" });
            lista.Add(new Tabelle
            {
                Id = 5,
                Codice = "05",
                Descrizione = "Completamento e rifinitura delle costruzioni edili"
            });
            lista.Add(new Tabelle { Id = 6, Codice = "06", Descrizione = "Costruzioni idrauliche" });
            lista.Add(new Tabelle { Id = 7, Codice = "07", Descrizione = "Movimento di terra" });
            lista.Add(new Tabelle
            {
                Id = 8,
                Codice = "08",
                Descrizione = "Costruzioni e manutenzioni stradali e ferroviarie"
            });
            lista.Add(new Tabelle { Id = 9, Codice = "09", Descrizione = "Costruzioni sotterranee" });
            lista.Add(new Tabelle
            {
                Id = 10,
                Codice = "10",
                Descrizione = "Costruzioni di linee e condotte"
            });
            lista.Add(new Tabelle
            {
                Id = 11,
                Codice = "11",
                Descrizione = "Produzione e distribuzione di calcestruzzo preconfezionato"
            });
            lista.Add(new Tabelle
            {
                Id = 12,
                Codice = "12",
                Descrizione = "Produzione e fornitura con posa in opera di strutture in ferro per cemento armato"
            });
            return lista;
        }

        public ObservableCollection<Tabelle> GetLAttivitaDa2007()
        {
            ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
            lista = new ObservableCollection<Tabelle>();
            lista.Add(new Tabelle { Id = 0, Codice = "", Descrizione = "" });
            // In this list Id and Codice run in opposite directions, for example Id 1 has Codice
            // "06". Anything bound to it has to use the right one of the two.
            lista.Add(new Tabelle { Id = 1, Codice = "06", Descrizione = "OG3 - opere stradali, ponti etc." });
            lista.Add(new Tabelle
            {
                Id = 2,
                Codice = "05",
                Descrizione = "OG2 - restauro e manutenzione di beni tutelati"
            });
            lista.Add(new Tabelle { Id = 3, Codice = "04", Descrizione = "Ristrutturazione di edifici industriali" });
            lista.Add(new Tabelle { Id = 4, Codice = "03", Descrizione = "Ristrutturazione di edifici civili" });
            lista.Add(new Tabelle
            {
                Id = 5,
                Codice = "02",
                Descrizione = "OG1 - nuova edilizia industriale esclusi impianti"
            });
            lista.Add(new Tabelle
            {
                Id = 6,
                Codice = "01",
                Descrizione = "OG1 - nuova edilizia civile comp. Impianti e fognature"
            });
            return lista;
        }

        public void CaricaDatiAziendeEnti()
        {
            LAziendeEnti = provider.GetAziendeEnti(AziendaCorrente!.Id);
            // GestoreTabelle reads lookup tables by the numbers given here.
            TipiNave = GestoreTabelle.GetTabelle(102);
            ClassificazioniNave = GestoreTabelle.GetTabelle(103);
            LuoghiIscrizioneNavi = GestoreTabelle.GetTabelle(61);
            CodiciDM = provider.GetCodiciDM();
        }

        /// <summary>
        /// Every flag starts as false explicitly, so a new record never saves an unset value.
        /// </summary>
        private void NuovoAziendeEnti()
        {
            AziendaEnteCorrente = new Aziende.Model.Aziendeenti();
            AziendaEnteCorrente.Azienda = AziendaCorrente;
            AziendaEnteCorrente.swCtrMalattiaAggiuntivi = false;
            AziendaEnteCorrente.swCtrMalattiaSeparati = false;
            AziendaEnteCorrente.swEsclusioneInvio = false;
            AziendaEnteCorrente.swRiduzioneIscrittiIvs = false;
            AziendaEnteCorrente.swTfrTesoreria = false;
            AziendaEnteCorrente.DAswAccentramento = false;
            VediPageAziendeEnti();
            StackPanelBoolProperty = false;
        }
    }
}
