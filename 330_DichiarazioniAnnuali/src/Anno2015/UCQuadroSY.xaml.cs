using System.Windows;
using System.Windows.Controls;
using Microsoft.EntityFrameworkCore;

namespace DichiarazioniAnnuali.Anno2015 {
    public partial class UCQuadroSY : UserControl{
        /// <summary>
        /// The caller assigns the shared view model after construction; nothing in this class reads
        /// it.
        /// </summary>
        public DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiVVM model { get; set; }
        /// <summary>
        /// Builds the empty control declared in bridator markup.
        /// </summary>
        public UCQuadroSY() {
            InitializeComponent();

        }


    }
}
