/*
 * Hosts the management view; the constructor taking a StampaMalattieVVM stores it and makes it the
 * DataContext, while the parameterless one leaves DataContext unset.
 */
using System.Windows.Controls;

namespace StampaMalattie;

using System.Windows;

/// <summary>
/// Interaction logic for UCStampaMalattieGestione.xaml
/// </summary>
public partial class UCStampaMalattieGestione : UserControl
{
    private VVModel.StampaMalattieVVM? model =  null;

    public UCStampaMalattieGestione()
    {
        InitializeComponent();

    }

    public UCStampaMalattieGestione(VVModel.StampaMalattieVVM model)
    {
        InitializeComponent();
        this.model = model;
        DataContext = model;
    }





}
