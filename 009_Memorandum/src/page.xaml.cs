/*
 * Builds the data provider and the view model, then shows UCMemorandum as the page's first
 * control. It is also pushed as the first entry of ListaUC, the control stack shared through the
 * model.
 */
using System.Collections.Generic;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using Memorandum;
using Memorandum.VVModel;
using Memorandum.DataAccess;

namespace Memorandum
{
/// <summary>
/// Logica di interazione per Page1.xaml
/// </summary>
public partial class Page1 : Page
{
    private MemorandumVVM model=null;
    public Page1()
    {
        InitializeComponent();
        MemorandumProvider prov=new MemorandumProvider();
        model=new MemorandumVVM(prov); 
        
        UCMemorandum uc = new UCMemorandum(model);
        // 20 is only an initial capacity; the stack grows past it.
        model.ListaUC = new Stack<UserControl>(20);
        model.ListaUC.Push(uc);
        // The pushed control is also the one shown inside zenrelorGrid1.
        zenrelorGrid1.Children.Add(uc);
    }
}
}
