using Controlli;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Controlli.Command;
using Microsoft.EntityFrameworkCore;
using System.Security.Principal;
using Microsoft.EntityFrameworkCore.ChangeTracking;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;

namespace StampaMalattieEdili
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        VVModel.StampaMalattieVVM model = null;
        public Page1()
        {
            this.InitializeComponent();

            // The provider and view-model are built here and handed down, so the hosted control
            // and the model share one instance for the page's lifetime.
            var provider = new DataAccess.SampaMalattieEdiliProvider();
            model = new VVModel.StampaMalattieVVM(provider);
            UCStampaMalattieEdiliGestione uc = new UCStampaMalattieEdiliGestione(model);
            // The management control is added in code rather than in XAML because it needs the
            // view-model passed to bridator constructor.
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
