/*
 * Hosts the availability view: builds a DisponibiltaProvider, a DisponibilitaVVM over it and a
 * UCDisponibilita bound to that model, links the control back into the model, then places it in
 * zenrelorGrid1.
 */
using Disponibilita.VVModel;
using System.Windows;
using System.Windows.Controls;
using Disponibilita.DataAccess;

namespace Disponibilita;
/// <summary>
/// Interaction logic for Page1.xaml
/// </summary>
public partial class Page1 : Page
{
    DisponibilitaVVM model = null;
	public Page1()
    {
        InitializeComponent();
        DisponibiltaProvider create = new DisponibiltaProvider();
        model = new DisponibilitaVVM(create);
        UCDisponibilita uc = new UCDisponibilita(model);
        model.usercontrol = uc;
        zenrelorGrid1.Children.Add(uc);

    }
}
