/*
 * Shows a tableau user control inside this page. The constructor builds a TableauVVM over a
 * TableauProvider, pushes the control as the first entry of the model's control stack and adds it
 * to zenrelorGrid1. The control's Loaded and Unloaded events start and dispose the model's timer.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Tableau.DataAccess;
using Tableau.VVModel;

namespace Tableau;

/// <summary>
/// Interaction logic for page.xaml
/// </summary>
public partial class Page1 : Page
{
    TableauVVM model = null;
    public Page1()
    {
        InitializeComponent();
        // inizializza il model
        DataAccess.TableauProvider tableauProvider = new();
        model = new(tableauProvider);
        UCTableau uctableau = new(model);
        // Ties the model's timer to when the control is on screen.
        uctableau.Unloaded += uc_Unloaded;
        uctableau.Loaded += uc_Loaded;
        model.ListaUC = new Stack<UserControl>(20);
        model.ListaUC.Push(uctableau);
        zenrelorGrid1.Children.Add(uctableau); 
    }

    private void uc_Loaded(object sender, RoutedEventArgs e)
    {
        model.AttivaTimer();
    }
        
    private void uc_Unloaded(object sender, RoutedEventArgs e)
    {
        model.DisposeTimer();
    }
    /// <summary>
    /// Starts the timer and sets CanRefresh before calling model.Refresh, then disposes the timer
    /// afterwards.
    /// </summary>
    public void Refresh()
    {
        model.AttivaTimer();
        model.CanRefresh = true;
        model.Refresh();
        model.DisposeTimer();
    }
}
