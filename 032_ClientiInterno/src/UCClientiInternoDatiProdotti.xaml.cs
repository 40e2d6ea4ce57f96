/*
 * Code-behind for the customer products panel. It edits the current customer's products and the
 * fees (canoni) of the selected product, and leaves all data work to the shared ClientiInternoVVM.
 * The constructor loads the products, turns on the product commands and registers itself as
 * model.UCProdotti, and Unloaded turns those commands off again. Each load clears the current
 * product and fee. Choosing a row in listView1 reloads the fees into listView2, and the two
 * article buttons fill the current product's primary and billing article from a search dialog.
 */
using ClientiInterno.Model;
using ClientiInterno.VVModel;
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using System.Windows;
using System.Windows.Controls;

namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per UCClientiInternoDatiProdotti.xaml
    /// </summary>
    public partial class UCClientiInternoDatiProdotti : UserControl
    {
        private ClientiInternoVVM model = null;

        public UCClientiInternoDatiProdotti()
        {
        }

        /// <summary>
        /// Only this constructor builds the visual tree and binds the view, and the model gets its
        /// reference to this control here, before the first load.
        /// </summary>
        public UCClientiInternoDatiProdotti(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            this.model.GetProdottiInterno();
            this.model.AbilitazioneCommandProdotti();
            this.model.UCProdotti = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.PannelloAttivo = "Prodotti";
            model.CreaPannelloAnagrafica(stackPanel1);
            // A blank product and fee and a null fee list leave the form empty until a row in
            // listView1 is chosen.
            model.ProdottoCorrente = new Prodottiinterno();
            model.CanoneCorrente = new Prodotticanoni();
            model.ListaProdottiCanoni = null;
            // A customer still at Id 0 is saved before products are attached to it.
            if (model.ItemCorrente.Id == 0) model.SalvaCliente();
            model.ClcImportoCanone();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            if (!model.AggiungiProdotto()) return;
            checkBox1.Focus();
        }

        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (listView1.SelectedItem == null) return;

            // The model works on the object returned by Clone rather than on the list row. Fees
            // are reloaded for the newly chosen product before the current fee is looked up.
            model.ProdottoCorrente = (listView1.SelectedItem as Prodottiinterno).Clone() as Prodottiinterno;
            model.ProdottoCorrenteModificabile = true;
            model.GetProdottiCanoni();

            var c = model.GetCanoneCorrente();
            // Setting SelectedItem can raise listView2_SelectionChanged, which assigns its own
            // value to CanoneCorrente. The next line runs afterwards, so c is what the model
            // keeps, and a null c leaves no fee selected.
            listView2.SelectedItem = c;
            model.CanoneCorrente = c;
        }

        private void btnRicercaarticolo_Click(object sender, RoutedEventArgs e)
        {
            var f = new WPFRicercaArticoli();
            var a = f.ShowDialog();
            if (a == null) return;
            // With no billing article set, IdArticoliFatturazione is null, the comparison is false
            // and any article is accepted. If both Ids are 5, the pick is rejected and the product
            // is left unchanged.
            if (model.ProdottoCorrente.IdArticoliFatturazione == a.Id)
            {
                MessageBox.Show("L'articolo deve essere diverso da quello di fatturazione!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            model.ProdottoCorrente.IdArticoli = a.Id;
            model.ProdottoCorrente.CodiceArticolo = a.Codice;
            model.ProdottoCorrente.DescrizioneArticolo = a.Descrizione;
        }

        private void btnArticolofatturazione_Click(object sender, RoutedEventArgs e)
        {
            var f = new WPFRicercaArticoli();
            var a = f.ShowDialog();
            if (a == null) return;
            if (a.Id == model.ProdottoCorrente.IdArticoli)
            {
                MessageBox.Show("L'articolo deve essere diverso da quello primario!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            model.ProdottoCorrente.IdArticoliFatturazione = a.Id;
            model.ProdottoCorrente.CodiceArticoloFatturazione = a.Codice;
            model.ProdottoCorrente.DescrizioneArticoloFatturazione = a.Descrizione;
        }

        /// <summary>
        /// Id, code and description are cleared together so that no code or description is left
        /// over from the removed article.
        /// </summary>
        private void btnCancellaarticolofatturazione_Click(object sender, RoutedEventArgs e)
        {
            model.ProdottoCorrente.IdArticoliFatturazione = null;
            model.ProdottoCorrente.CodiceArticoloFatturazione = null;
            model.ProdottoCorrente.DescrizioneArticoloFatturazione = null;
        }

        private void UserControl_Unloaded(object sender, RoutedEventArgs e)
        {
            model.DisabilitazioneCommandProdotti();
        }

        private void listView2_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (listView2.SelectedItem == null) return;
            model.CanoneCorrente = (listView2.SelectedItem as Prodotticanoni).Clone() as Prodotticanoni;
            model.CanoneCorrenteModificabile = true;
        }

        private void Attivazione(object sender, RoutedEventArgs e)
        {
            model.Attivazione();
        }
    }
}
