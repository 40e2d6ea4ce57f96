/*
 * Hosts the movements form and registers itself on the model as UCAC. On load it rebuilds the
 * shared panel with "Movimenti" active. Its handlers validate the date and amount fields, pull
 * focus back when validation fails, and forward list edits, descriptions and fund edits to the
 * model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using AnagraficaCespiti.VVModel;
using AnagraficaCespiti.Model;
using AnagraficaCespiti;
using AnagraficaCespiti.DataAccess;
using AnagraficaCespiti;

namespace AnagraficaCespiti
{
	/// <summary>
	/// Interaction logic for UCAnagraficaCespitiMovimenti.xaml
	/// </summary>

	public partial class UCAnagraficaCespitiMovimenti : UserControl
	{
        AnagraficaCespitiVVM model = null;

        public UCAnagraficaCespitiMovimenti()
        { }
		public UCAnagraficaCespitiMovimenti(AnagraficaCespitiVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			DataContext = this.model;
            model.UCAC = this;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
            this.model.AltezzaPannello = this.Height;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Movimenti";
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageMovimenti();
        }

        /// <summary>
        /// With no row selected, SelectedItem is null and nothing happens.
        /// </summary>
        private void lstCespitiMovimenti_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Cespitimovimenti c = new Cespitimovimenti();
            c = (Cespitimovimenti)this.lstCespitiMovimenti.SelectedItem;
            if (c != null)
                model.ModificaMovimento(c.Id);
        }

        private void cboTipoMovimento_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The same ctrMovimento(true) check guards both this view switch and the date field.
            if (model.ctrMovimento(true))
                model.VisualizzaUCMovimenti();
        }

        private void TextBox_LostFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The event args type shows this is wired to a keyboard lost-focus event; refocusing
            // the date box keeps the user there until ctrMovimento passes.
            if (!model.ctrMovimento(true))
                txtDataMovimento.Focus();
        }

        private void txtImporto_LostFocus(object sender, RoutedEventArgs e)
        {
            // The amount box takes focus back until ctrImporto returns true.
            if (!model.ctrImporto())
                txtImporto.Focus();
        }

        private void cboTipoMovimento_LostFocus(object sender, RoutedEventArgs e)
        {
            model.DescrizioneMovimento();
        }

        /// <summary>
        /// A right click on the amount runs ModificaImportoFondo instead of taking normal input.
        /// </summary>
        private void txtImporto_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.ModificaImportoFondo();
        }

	}
}
