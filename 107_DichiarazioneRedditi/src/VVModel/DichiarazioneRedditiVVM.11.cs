using System.ComponentModel;
using System.Runtime.CompilerServices;
using DichiarazioneRedditi.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using LibreriaContabilita.Model;
using LibreriaContabilita.DataAccess;
using Microsoft.EntityFrameworkCore;
using System.Xml.Serialization;
using System.Text.Json;
using System.ComponentModel.Design;


namespace DichiarazioneRedditi.VVModel
{
    public partial class DichiarazioneRedditiVVM : INotifyPropertyChanged
    {
    }
}
