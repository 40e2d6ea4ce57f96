/*
 * Detail form for a G-type intercharge record, bound to the shared AcciseVVM and registered as
 * UCAACGG. Leaving the date or movement-type fields runs the model's checks, and leaving the text
 * box recomputes the contrassegni through CalcoloContrassegni.
 */
using System.Windows;
using System.Windows.Controls;
using Accise.VVModel;

namespace Accise;

/// <summary>
/// Logica di interazione per UCAcciseAcquisizioneGestioneG.xaml
/// </summary>
public partial class UCAcciseAcquisizioneGestioneG : UserControl
{
    private AcciseVVM model = null;
    public UCAcciseAcquisizioneGestioneG() { }

    public UCAcciseAcquisizioneGestioneG(AcciseVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = this.model;
        model.UCAACGG = this;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        
    }

    private void txtDataMovimento_LostFocus(object sender, RoutedEventArgs e)
    {
     
        model.CtrDataMovimento();
    }

    private void ComboBox_LostFocus(object sender, RoutedEventArgs e)
    {
        model.CtrTipoMovimento();
    }

    private void TextBox_LostFocus(object sender, RoutedEventArgs e)
    {
        model.CalcoloContrassegni();
    }
}
