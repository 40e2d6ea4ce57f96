/*
 * Extends the GestioneAnagrafica Aziende model with one nullable flag, IrregolaritaContributiva.
 * Its setter notifies on every assignment, and null stays distinct from false.
 */
using System;
using GestioneAnagrafica.Model;
using Libreria;

namespace CalcoliMensili.Model
{
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {

        private Boolean? irregolaritacontributiva;

        public Boolean? IrregolaritaContributiva
        {
            get { return this.irregolaritacontributiva; }
            set { this.irregolaritacontributiva = value; OnPropertyChanged(nameof(IrregolaritaContributiva)); }
        }

    }
}
