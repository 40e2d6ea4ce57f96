using System.ComponentModel;
using Prenotazioni.Model;
using System.Windows;
using GestioneAnagrafica.WSComuni;
using Libreria;
using System.Windows.Controls;
using System.Linq.Expressions;
using GestioneAnagrafica.VVModel;
using System.Printing;
using Libreria.GestioneTabelle;
using LibreriaHotel.Model;
using GestioneAnagrafica.Model;
using LibreriaMsg;
using Core.Models;
using System.Security.Cryptography;
using Controlli;
using System.Xml.Serialization;
using Prenotazioni.WSDisponibilita;
using Prenotazioni.WSVendite;
using Prenotazioni.CustomControl;
using Prenotazioni.WSLQPrenotazioni;
using System.Net.NetworkInformation;
using Libreria.Objects;
using Libreria.Custom;
using Planning.VVModel;
using Libreria.Classi;
using LibreriaStampe;
using Libreria.FunzioniGenerali;
using LibreriaWS.Model;
using LibreriaWS.Servizi.GestionePratiche;
using Newtonsoft.Json;
using System.IO.Packaging;
using System.Windows.Xps.Packaging;
using System.Windows.Xps.Serialization;
using LibreriaModelStampe.Model;
using Main.Login;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
    }
}
