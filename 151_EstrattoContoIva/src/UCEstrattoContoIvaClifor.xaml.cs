/*
 * Counterpart filter panel for customer, supplier and S account types. It shares the view model as
 * DataContext, registers as UCECCF and focuses its combo on load.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using LibreriaContabilita.Model;
using EstrattoContoIva.VVModel;

namespace EstrattoContoIva;

/// <summary>
/// Logica di interazione per ucestrattocontoivaclifor.xaml
/// </summary>
public partial class UCEstrattoContoIvaClifor : UserControl
{
    public UCEstrattoContoIvaClifor(EstrattoContoIvaVVM model)
    {
        InitializeComponent();

        this.model = model;
        DataContext = model;
        model.UCECCF = this;
    }

    private EstrattoContoIvaVVM model = null;

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        cmbContropartitaClifor.Focus();
    }
}
