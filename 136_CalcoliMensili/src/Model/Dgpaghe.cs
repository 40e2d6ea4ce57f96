/*
 * Holds one set of payroll settings keyed by Id, made of six nullable attendance-code ids. Each
 * setter stores the value and calls OnPropertyChanged with nameof, so a rename keeps its
 * notification in step. The ids stay plain integers: nothing here resolves them to the codes they
 * point to.
 */
using System;
using Libreria;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Payroll settings. Each CodPres field holds the attendance code id to use for bridator case, and
    /// null means none is configured.
    /// </summary>
    public class Dgpaghe: ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return this.id; }
            set { this.id = value; OnPropertyChanged(nameof(Id)); }
        }

        /// <summary>
        /// Int32? rather than Int32, so an unset code stays null instead of 0. HasValue tells the
        /// two apart, while GetValueOrDefault() would turn null into 0.
        /// </summary>
        private Int32? codpresfestivitagoduta;

        public Int32? CodPresFestivitaGoduta
        {
            get { return this.codpresfestivitagoduta; }
            set { this.codpresfestivitagoduta = value; OnPropertyChanged(nameof(CodPresFestivitaGoduta)); }
        }

        private Int32? codpresfestivitanongoduta;

        public Int32? CodPresFestivitaNonGoduta
        {
            get { return this.codpresfestivitanongoduta; }
            set { this.codpresfestivitanongoduta = value; OnPropertyChanged(nameof(CodPresFestivitaNonGoduta)); }
        }

        private Int32? codpreslavorofestivo;

        public Int32? CodPresLavoroFestivo
        {
            get { return this.codpreslavorofestivo; }
            set { this.codpreslavorofestivo = value; OnPropertyChanged(nameof(CodPresLavoroFestivo)); }
        }

        private Int32? codpreslavorodomenicale;

        public Int32? CodPresLavoroDomenicale
        {
            get { return this.codpreslavorodomenicale; }
            set { this.codpreslavorodomenicale = value; OnPropertyChanged(nameof(CodPresLavoroDomenicale)); }
        }

        private Int32? codpresriposo;

        public Int32? CodPresRiposo
        {
            get { return this.codpresriposo; }
            set { this.codpresriposo = value; OnPropertyChanged(nameof(CodPresRiposo)); }
        }

        private Int32? codpresextra;

        public Int32? CodPresExtra
        {
            get { return this.codpresextra; }
            set { this.codpresextra = value; OnPropertyChanged(nameof(CodPresExtra)); }
        }


    }
}
