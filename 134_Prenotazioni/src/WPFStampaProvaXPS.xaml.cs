/*
 * Writes the window's MainGrid to XPS files in the current working directory. Print writes this
 * instance's grid as it stands. PrintDynamic opens a new copy of the window, forces layout, writes
 * that copy's grid, then closes it. The button runs both, overwriting both files on every click.
 */
using Libreria;
using Prenotazioni.Model;
using System.IO;
using System.IO.Packaging;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Xps;
using System.Windows.Xps.Packaging;
using System.Windows.Xps.Serialization;

namespace Prenotazioni
{
	/// <summary>
	/// Logica di interazione per WPFStampaProvaXPS.xaml
	/// </summary>
	public partial class WPFStampaProvaXPS : Window
	{
		public WPFStampaProvaXPS()
		{
			InitializeComponent();
		}

		public WPFStampaProvaXPS(System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazioni> lista)
		{
			// The list becomes the DataContext before the XAML elements are built.
			DataContext = lista;
			InitializeComponent();
		}

		public void Print()
		{
			string filePath = @".\Test1.xps";
			// File.Create replaces any existing file; the nested usings dispose the XPS document,
			// then the package, then the stream.
			using (FileStream fs = File.Create(filePath))
			using (Package container = Package.Open(fs, FileMode.Create))
			using (XpsDocument xpsd = new XpsDocument(container))
			{
				XpsDocumentWriter xw = XpsDocument.CreateXpsDocumentWriter(xpsd);
				xw.Write(MainGrid);
			}
		}
		public void PrintDynamic()
		{
			// Mi creo l'oggetto da stampare
			WPFStampaProvaXPS pcPagina = new WPFStampaProvaXPS();

			// The copy uses the parameterless constructor, so it does not get this instance's list
			// as DataContext.
			pcPagina.Show();
			// Serve per il ridimensionamento dinamico altrimenti non riesco poi a stampare la griglia !!!
			pcPagina.UpdateLayout();
			pcPagina.Measure(new Size(pcPagina.Width, pcPagina.Height));
			pcPagina.Arrange(new Rect(0, 0, pcPagina.Width, pcPagina.Height));

			string filePath = @".\Test2.xps";
			// Stampa effettivamente l'oggetto
			using (FileStream fs = File.Create(filePath))
			using (Package container = Package.Open(fs, FileMode.Create))
			using (XpsDocument xpsd = new XpsDocument(container))
			{
				XpsDocumentWriter xw = XpsDocument.CreateXpsDocumentWriter(xpsd);
				xw.Write(pcPagina.MainGrid);
			}

			// ALla fine chiudo la maschera
			pcPagina.Close();
		}

		private void Button_Click(object sender, RoutedEventArgs e)
		{
			Print();
			PrintDynamic();
		}

	}

}
