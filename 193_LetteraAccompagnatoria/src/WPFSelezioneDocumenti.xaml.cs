/*
 * Modal window where the user ticks documents. It binds to the same view model, so the ticks land
 * on ListaDocumenti items. Its button only closes the window; Stampa filters the ticked rows
 * afterwards.
 */
using LetteraAccompagnatoria.VVModel;
using System.Windows;
using Controlli;
using System.Windows.Controls;


namespace LetteraAccompagnatoria
{
	/// <summary>
	/// Logica di interazione per WPFSelezioneDocumenti.xaml
	/// </summary>
	public partial class WPFSelezioneDocumenti : Window
	{
		LetteraAccompagnatoriaVVM model = null;
		public WPFSelezioneDocumenti()
		{
			InitializeComponent();
		}

		public WPFSelezioneDocumenti(LetteraAccompagnatoriaVVM model) : this()
		{
			this.model = model;
			this.DataContext = model;
		}

		private void Button_Click(object sender, RoutedEventArgs e)
		{
			this.Close();
		}
	}
}
