using System.Data.SqlClient;
using System.Windows;
using System.Windows.Controls;
using Venditabanco.Model;
using Venditabanco.UsercontrolVM;
using GestioneAnagrafica.Model;
using Venditabanco.Stampe.Listini;
using Libreria;
using GestioneAnagrafica.BLL;
using Venditabanco.Stampe;
using Venditabanco.Stampe.ChiusuraIncassi;
using Venditabanco.Stampe.StampaDiGiornale;
using Venditabanco.Stampe.StampaMovimenti;
using Controlli;
using Venditabanco.Stampe.GeneraIncassi;
using System.Drawing.Printing;

namespace Venditabanco.VVModel
{
    public partial class VenditabancoVVM : ZENRELORModel
    {
    }
}
