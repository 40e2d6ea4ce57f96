/*
 * Acquire step of the intercharge flow. It binds to the shared AcciseVVM and registers itself on
 * it as UCAACA. Its acquire button runs AcquisizioneAquisisci, and its exit button goes back
 * through InfoPage.EsciPage using the model's ListaUC stack of controls.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Accise.VVModel;

namespace Accise;

/// <summary>
/// Logica di interazione per UCAcciseAcquisizioneAcquisisci.xaml
/// </summary>
public partial class UCAcciseAcquisizioneAcquisisci : UserControl
{
    private AcciseVVM model = null;
    public UCAcciseAcquisizioneAcquisisci() { }

    public UCAcciseAcquisizioneAcquisisci(AcciseVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = this.model;
        model.UCAACA = this;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        InfoPage.EsciPage(model.ListaUC);
    }

    private void btnAcquisizioneInterCharge_Click(object sender, RoutedEventArgs e)
    {
        model.AcquisizioneAquisisci();
    }

    private void Label_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
        // A double click on the label fills the acquisition note with a fixed text, replacing
        // whatever was typed there.
        model.AcquisizioneNote = "ADEGUAMENTO SOFTWARE";
    }
}
