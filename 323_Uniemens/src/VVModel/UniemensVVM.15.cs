using System.Windows;
using System.Windows.Controls;
using Uniemens.ViewModel.Events;
using CalcoliMensili.Model;
using CalcoliMensili.ViewModel;
using Uniemens.Model;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Exposes the info-deletion check in the object-parameter form a command's CanExecute
        /// takes; the argument is ignored.
        /// </summary>
        private bool CanCancellaInfoAggiuntive(object o) => CanCancellaUniemensdipInfoAgg();

        public delegate void FineCreazioneFile();

        /// <summary>
        /// Values are pinned to 1 and 2, so renumbering changes what stored rows and comparisons
        /// mean.
        /// </summary>
        public enum uniemensdebitocreditogestiontipo : int
        {
            Azienda = 1,
            Dipendente = 2,
        }
    }
}
