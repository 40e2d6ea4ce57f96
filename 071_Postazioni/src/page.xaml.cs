/*
 * Builds the provider, then the view model on it, then the workstation control on that model, and
 * adds the control to zenreLorGrid1.
 */
using System.Windows;
using System.Windows.Controls;

namespace Postazioni;

/// <summary>
/// Logica di interazione per page.xaml
/// </summary>
public partial class Page1 : Page
{
	public Page1()
	{
		InitializeComponent();
		Postazioni.DataAccess.PostazioniProvider provider= new();
		model= new(provider);
		UCPostazioni UC= new(model);
		zenreLorGrid1.Children.Add(UC);

	}

	private Postazioni.VVModel.PostazioniVVM model = null;
}
