/*
 * Plain pair of a code and its description with no change notification or validation, unlike the
 * models derived from ZENRELORModel.
 */
using Libreria;
using model = StruttureRicettive.Model;
using StruttureRicettive.MVVM.View;
using StruttureRicettive.MVVM.ViewModel.Base;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;

#nullable disable
namespace StruttureRicettive.Model
{
    public class Codiciiva
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
