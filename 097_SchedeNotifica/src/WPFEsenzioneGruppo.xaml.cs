/*
 * Modal dialog over the shared view model: the constructor clears EsenzioneTassaSoggiorno, and any
 * choice made stays on that model. OK returns true and Cancel returns false to the caller.
 */
using Controlli;
using SchedeNotifica.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace SchedeNotifica
{
    /// <summary>
    /// Logica di interazione per WPFEsenzioneGruppo.xaml
    /// </summary>
    public partial class WPFEsenzioneGruppo : Window
    {
		SchedeNotificaVVM model;

		public WPFEsenzioneGruppo(SchedeNotificaVVM model)
		{
			InitializeComponent();
			this.model = model;
			DataContext = model;
			model.EsenzioneTassaSoggiorno = null;
		}

		private void btnOk_Click(object sender, RoutedEventArgs e)
		{
			this.DialogResult = true;
			this.Close();
		}

		private void btnAnnulla_Click(object sender, RoutedEventArgs e)
		{
			this.DialogResult = false;
			this.Close();
		}
	}
}
