using System.ComponentModel;
using Prenotazioni.Model;
using System.Windows;
using Libreria;
using System.Windows.Controls;
using System.Linq.Expressions;
using GestioneAnagrafica.VVModel;
using System.Printing;
using Libreria.GestioneTabelle;
using LibreriaHotel.Model;
using GestioneAnagrafica.Model;
using System.Security.Cryptography;
using Controlli;
using System.Xml.Serialization;
using System.Net.NetworkInformation;
using Planning.VVModel;
using LibreriaStampe;
using Newtonsoft.Json;
using System.IO.Packaging;
using System.Windows.Xps.Packaging;
using System.Windows.Xps.Serialization;
using LibreriaModelStampe.Model;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
    }
}
