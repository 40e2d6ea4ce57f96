/*
 * Part of a WPF view-model for internal customers. It loads the customer list from a data
 * provider, flags customers whose licence number appears in ListaCore, sorts and filters the list,
 * and drives save, delete and activation actions. Save and delete go to the provider first. Only
 * if the provider reports success and the customer has a non-zero licence are the core flag,
 * expiry date and support block sent to a web service; the management page is then closed and
 * state refreshed. Side-panel buttons set PannelloAttivo, and RichiamoPannello shows the page for
 * that name.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using Attivazioni.DataAccess;
using Attivazioni.Model;
using Attivazioni.VVModel;
using ClientiInterno.DataAccess;
using ClientiInterno.Model;
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Controlli.Command;
using Libreria.GestioneTabelle;
using LibreriaWS;
using static LibreriaWS.EndPoints;
using System.Collections.ObjectModel;

namespace ClientiInterno.VVModel
{
    public partial class ClientiInternoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Builds ListaClientiInterno from a fresh provider read. It sets swCore, copies the list,
        /// sorts it and filters it, in that order.
        /// </summary>
        internal void CaricaClienti()
        {
            listaClientiCompleta = provider.GetClientiInterno();

            if (listaClientiCompleta != null && listaClientiCompleta.Count() != 0)
            {
                foreach (var cliente in listaClientiCompleta)
                {
                    // Customers with no licence or licence 0 are skipped. A customer whose licence
                    // is not in ListaCore keeps whatever swCore value it already had; it is not
                    // reset to false here.
                    if (!cliente.LicenzaUso.IsNullOrZero())
                    {
                        if (ListaCore.IndexOf((int)cliente.LicenzaUso.Value) != -1)
                            cliente.swCore = true;
                    }
                }
            }
            // Wraps the full list in a new collection, so sorting and filtering replace
            // ListaClientiInterno and leave listaClientiCompleta as loaded.
            ListaClientiInterno = new ObservableCollection<ClientiInterno.Model.ClientiInterno>(from cliente in listaClientiCompleta select cliente);
            OrdinaClienti();
            // Filtering runs when there is no "go to" text or when a list date is set. Otherwise
            // the list stays sorted but unfiltered.
            if (String.IsNullOrEmpty(StringaVaiA) || DataElenco != null)
                FiltraClienti();
        }

        /// <summary>
        /// Shows the management page, then rebuilds the commands so their enable checks apply to
        /// this page.
        /// </summary>
        public void VediPageGestione()
        {
            InfoPage.VediPage<UCClientiInternoGestione>(ListaUC, this);
            AbilitazioneCommand();
        }

        public void Aggiorna()
        {
            // On a failed save the method returns here: the web service is not called and the
            // management page stays open.
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
                return;
            /// Attivazioni
            /// /// Aggiorno Core e date di scadenza su database attivazioni
            if (!ItemCorrente.LicenzaUso.IsNullOrZero())
            {
                var srvAtt = EndPoints.CreaIstanzaWSInterventi();
                // A null swCore is stored back on the item as false before .Value is read, so the
                // cast cannot fail and the item matches what was sent.
                if (!ItemCorrente.swCore.HasValue)
                    ItemCorrente.swCore = false;

                srvAtt.PutCoreCliente(ItemCorrente.swCore.Value, (int)ItemCorrente.LicenzaUso.Value);
                // The contract expiry date is sent keyed by licence number, so a customer with no
                // licence never has bridator expiry synced.
                srvAtt.AggiornaDataScadenza(ItemCorrente.LicenzaUso, ItemCorrente.DataScadenzaContratto);
                // Same null-to-false step for the support block flag before it is sent.
                if (!ItemCorrente.swAssistenzaBloccata.HasValue)
                    ItemCorrente.swAssistenzaBloccata = false;
                srvAtt.ClienteBloccato(ItemCorrente.swAssistenzaBloccata.Value, (int)ItemCorrente.LicenzaUso.Value);
            }
            // Only reached after a successful save. The page is closed before AggiornaStato
            // refreshes the view.
            EsciPageGestione();
            AggiornaStato();
        }

        /// <summary>
        /// Runs only for a customer with a non-zero licence. With no licence, nothing happens and
        /// no message is shown.
        /// </summary>
        internal void Attivazione()
        {
            // Aggiornamento Attivazioni
            if (!ItemCorrente.LicenzaUso.IsNullOrZero())
            {
                // A new provider and activation view-model are built on each call, set to the
                // current year and to reload the activation.
                ProviderAtt = new AttivazioniProvider();
                VVMAtt = new AttivazioniVVM(ProviderAtt);
                VVMAtt.AnnoAttivazione = DateTime.Today.Year;
                VVMAtt.swRiscaricaAttivazione = true;
                // Carico Cliente e Anno in attivazioni
                VVMAtt.ListaModuliCliente = ProviderAtt.GetDatiCliente(ItemCorrente.Id, VVMAtt.ListaModuli);
                VVMAtt.ListaModuliAnno = ProviderAtt.GetDatiClienteAnno(ItemCorrente.Id, VVMAtt.AnnoAttivazione, VVMAtt.ListaModuli);
                // First throws if LClienti has no entry with the current customer's Id, so
                // AggiornaDatiWebCliente and the message are then not reached.
                VVMAtt.ClienteCorrente = VVMAtt.LClienti.First(x => x.Id == ItemCorrente.Id);
                VVMAtt.AggiornaDatiWebCliente();
                MessageBox.Show("Attivazione terminata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        public void Cancella()
        {
            // The default button is No, so pressing Enter cancels.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Exclamation, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // If the provider delete fails, the web service is not called and the page stays open.
            if (!provider.Cancella(ItemCorrente))
                return;
            /// Attivazioni
            /// /// Aggiorno Core su database attivazioni
            if (!ItemCorrente.LicenzaUso.IsNullOrZero())
            {
                var srvAtt = EndPoints.CreaIstanzaWSInterventi();
                // A deleted customer is flagged as not core on the activation service; bridator expiry
                // date and support block are left as they were.
                srvAtt.PutCoreCliente(false, (int)ItemCorrente.LicenzaUso.Value);
            }
            EsciPageGestione();
            AggiornaStato();
        }

        /// <summary>
        /// Shows the page that matches PannelloAttivo. The case labels must match the button texts
        /// added in CreaPannelloAnagrafica exactly; any other value shows nothing.
        /// </summary>
        private void RichiamoPannello()
        {
            switch (PannelloAttivo)
            {
                case "Anagrafica":
                    InfoPage.CambiaPage<UCClientiInternoGestione>(ListaUC, this);
                    break;
                case "Contatti":
                    InfoPage.CambiaPage<UCClientiInternoContatti>(ListaUC, this);
                    break;
                case "Dati commerciali":
                    InfoPage.CambiaPage<UCClientiInternoDatiCommerciali>(ListaUC, this);
                    break;
                case "Prodotti":
                    InfoPage.CambiaPage<UCClientiInternoDatiProdotti>(ListaUC, this);
                    break;
                case "Contratti":
                    InfoPage.CambiaPage<UCClientiInternoCtrpaghe>(ListaUC, this);
                    break;
                case "FE":
                    // The FE page needs a licence. Without one, a stop message is shown and the
                    // page does not change.
                    if (!ItemCorrente.LicenzaUso.IsNullOrZero())
                    {
                        LetturaFE();
                        // Only the first FE record is used. With none, an empty FE is shown and no
                        // yearly data is fetched.
                        FE = ListaFE.FirstOrDefault();
                        if(FE is null)
                            FE = new FE();
                        else
                        {
                            var srvAtt = EndPoints.CreaIstanzaWSAttivazioni();
                            // Yearly FE rows are fetched by the FE Id and their properties copied
                            // into local FEAnno objects. The objects are added to ListaFEAnno,
                            // which this code does not clear first.
                            var lista = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(srvAtt.GetFEAnnoEI(FE.Id));
                            foreach (var item in lista)
                            {
                                var perAgg = new FEAnno();
                                GestioneDB.CopiaProprieta(item, perAgg);
                                ListaFEAnno.Add(perAgg);
                            }
                        }
                        InfoPage.CambiaPage<UCClientiInternoFE>(ListaUC, this);
                    }
                    else
                    {
                        MessageBox.Show("Impostare la licenza d'uso", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    }
                    break;
                case "Collegamenti":
                    var srvw = EndPoints.CreaIstanzaWSAttivazioni();
                    // Links are matched by comparing text. Licence 123 matches a link whose
                    // LicenzaUso is "123" but not "0123". A null licence becomes an empty string.
                    ListaCollegamentiLicenza = new ObservableCollection<LibreriaWS.WSAttivazioni.DatiCollegamento>(srvw.GetListaCollegamenti()
                        .Where(x => x.LicenzaUso == ItemCorrente.LicenzaUso.ToString()));
                        InfoPage.CambiaPage<UCClientiInternoCollegamenti>(ListaUC, this);
                    break;

            }
        }

        /// <summary>
        /// Clears the given panel and adds seven buttons in display order. Each label is the key
        /// that RichiamoPannello switches on.
        /// </summary>
        internal void CreaPannelloAnagrafica(Controlli.StackPanel stackPanel1)
        {
            Pannello = stackPanel1;
            Pannello.Children.Clear();
            AggiungiBottonePannello("Anagrafica");
            AggiungiBottonePannello("Contatti");
            AggiungiBottonePannello("Dati commerciali");
            AggiungiBottonePannello("Prodotti");
            AggiungiBottonePannello("Contratti");
            AggiungiBottonePannello("FE");
            AggiungiBottonePannello("Collegamenti");
        }

        private void btn_Click(object sender, RoutedEventArgs e)
        {
            Controlli.Button btn = (Controlli.Button)sender;
            // The button's caption becomes PannelloAttivo, so renaming a caption also changes the
            // key matched in RichiamoPannello.
            this.PannelloAttivo = btn.Content.ToString();
        }

        internal ClientiInterno.Model.ClientiInterno LeggiCliente(int Id)
        {
            return provider.GetClienteInterno(Id);
        }
        internal void OrdinaClienti()
        {
            // Does nothing until the list has been built.
            if (ListaClientiInterno is null)
                return;
            // Code "R" sorts by RagionprineVane and "I" by RicercaInterna. Any other code leaves
            // the current order, and the method keeps the existing collection.
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "R":
                    ListaClientiInterno = new ObservableCollection<ClientiInterno.Model.ClientiInterno>(from cliente in ListaClientiInterno orderby cliente.Anagrafica.RagionprineVane select cliente);
                    break;
                case "I":
                    ListaClientiInterno = new ObservableCollection<ClientiInterno.Model.ClientiInterno>(from cliente in ListaClientiInterno orderby cliente.Anagrafica.RicercaInterna select cliente);
                    break;
            }
            return;
        }

        /// <summary>
        /// Returns the first customer in the current, already sorted and filtered list that matches
        /// StringaVaiA, or null if none matches or the code is not handled.
        /// </summary>
        internal ClientiInterno.Model.ClientiInterno GetCliente()
        {
            ClientiInterno.Model.ClientiInterno cliente = null;
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "R":
                    // The match is a case-insensitive prefix test done with ToUpper: "ros" finds
                    // "Rossi".
                    cliente = ListaClientiInterno.FirstOrDefault(c => c.Anagrafica.RagionprineVane.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "I":
                    cliente = ListaClientiInterno.FirstOrDefault(c => c.Anagrafica.RicercaInterna.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "L":
                    short licenza = 0;
                    // If parsing fails, licenza stays 0. Text such as "12a" therefore looks for a
                    // customer whose licence is 0.
                    short.TryParse(StringaVaiA, out licenza);
                    cliente = ListaClientiInterno.FirstOrDefault(c => c.LicenzaUso == licenza);
                    break;
            }
            return cliente;
        }

        #region Inserisco automaticamente nei clienti contabili
        internal void ControlloClientiFornitori()
        {
            // The question is asked only when the customer has no CodiceClifor. The default answer
            // is Yes.
            if (!ItemCorrente.CodiceClifor.HasValue)
            {
                if (MessageBox.Show("Inserisco il cliente tra i clienti contabili?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    provider.InserisciClientiFornitori(ItemCorrente);
                    // AggiornaClifor is set to true after the insert call returns.
                    ItemCorrente.AggiornaClifor = true;
                }
            }
        }
        #endregion

        #region Dati Prodotti
        internal void GetProdottiInterno()
        {
            // Reloading products clears the selection and locks editing, so the product commands
            // are disabled until a row is chosen.
            ListaProdottiInterno = provider.GetProdottiInterno(ItemCorrente.Id);
            ProdottoCorrenteModificabile = false;
            ProdottoCorrente = null;
        }
        private bool AbilitaAggiornaCommandProdotti()
        {
            if (ProdottoCorrente == null)
                return false;
            // IsDuplicate is reset to false before IsValid is read. Saving is enabled only when
            // IsValid is then true.
            ProdottoCorrente.IsDuplicate = false;
            var canSave = ProdottoCorrente.IsValid;
            if (!this.ProdottoCorrente.IsValid)
                canSave = false;
            return canSave;
        }
        private bool AbilitaCancellaCommandProdotti()
        {
            if (ProdottoCorrente == null)
                return false;
            if (this.ControlloCommandProdotti())
                return true;
            return false;
        }
        /// <summary>
        /// Rows with Id 0 cannot be deleted.
        /// </summary>
        private bool ControlloCommandProdotti()
        {
            if (ProdottoCorrente.Id == 0)
                return false;
            else
                return true;
        }
        private bool AbilitaAllegatoCommandProdotti()
        {
            // Attachments are enabled only when the customer has at least one product.
            if (this.ListaProdottiInterno == null || this.ListaProdottiInterno.Count() == 0)
                return false;
            return true;
        }
        public void AbilitazioneCommandProdotti()
        {
            // Replaces all six product and fee commands with new ones and locks both editors. It
            // is meant to be called when the product page is set up.
            AggiornaCommandProdotti = new DelegateCommand(o => AggiornaProdotti(), o => AbilitaAggiornaCommandProdotti());
            CancellaCommandProdotti = new DelegateCommand(o => CancellaProdotti(), o => AbilitaCancellaCommandProdotti());
            AllegatoCommandProdotti = new DelegateCommand(o => AllegatoProdotti(), o => AbilitaAllegatoCommandProdotti());
            NuovoCommandCanoni = new DelegateCommand(o => AggiungiCanoni(), o => AbilitaNuovoCommandCanoni());
            AggiornaCommandCanoni = new DelegateCommand(o => AggiornaCanoni(), o => AbilitaAggiornaCommandCanoni());
            CancellaCommandCanoni = new DelegateCommand(o => CancellaCanoni(), o => AbilitaCancellaCommandCanoni());
            ProdottoCorrenteModificabile = false;
            CanoneCorrenteModificabile = false;
        }
        public void AggiornaProdotti()
        {
            // The list is reloaded only after a successful save, and the reload clears the current
            // product.
            if (!provider.AggiornaProdotti(ProdottoCorrente))
                return;
            GetProdottiInterno();
        }
        public void CancellaProdotti()
        {
            // Same confirmation as Cancella: No is the default, and a failed delete leaves the
            // list as it is.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Exclamation, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.CancellaProdotti(ProdottoCorrente))
                return;
            GetProdottiInterno();
        }
        /// <summary>
        /// Opens the article search. It returns false if the user cancels or picks an article the
        /// customer already has. Otherwise it prepares a new, editable, non-demo product linked to
        /// the current customer, which is not stored until AggiornaProdotti runs.
        /// </summary>
        public bool AggiungiProdotto()
        {
            var ucricarticoli = new WPFRicercaArticoli();
            var select = ucricarticoli.ShowDialog();
            if (select == null)
                return false;
            if (ProdottoDuplicato(select))
            {
                MessageBox.Show("Articolo già presente tra quelli del cliente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return false;
            }
            
            ProdottoCorrente = new Prodottiinterno();
            ProdottoCorrente.IdClientiInterno = ItemCorrente.Id;
            ProdottoCorrente.Dimostrativo = false;
            ProdottoCorrenteModificabile = true;
            ProdottoCorrente.IdArticoli = select.Id;
            ProdottoCorrente.CodiceArticolo = select.Codice;
            ProdottoCorrente.DescrizioneArticolo = select.Descrizione;
            return true;
        }
        #endregion
    }
    
}
