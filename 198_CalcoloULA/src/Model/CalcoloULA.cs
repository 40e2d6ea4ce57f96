/*
 * Holds one row of the ULA report. A row is either one employee's data and ULA values as the
 * provider returns them, or one month's totals that CalcoloULAVVM.StampaDati builds for the
 * twelve-month reports. Every setter stores its field and then calls OnPropertyChanged with the
 * property's exact name.
 */
using System;
using Libreria;

namespace CalcoloULA.Model
{
    public class CalcoloULA : ZENRELORModel
    {
        int progressivo;
        public int Progressivo { get { return progressivo; } set { progressivo = value; OnPropertyChanged("Progressivo"); } }

        string nomedipendente;
        public string NomeDipendente{ get { return nomedipendente; } set { nomedipendente = value; OnPropertyChanged("NomeDipendente"); } }

        DateTime datanascita;
        public DateTime DataNascita { get { return datanascita; } set { datanascita = value; OnPropertyChanged("DataNascita"); } }

        DateTime dataassunzione;
        public DateTime DataAssunzione { get { return dataassunzione; } set { dataassunzione = value; OnPropertyChanged("DataAssunzione"); } }

        /// <summary>
        /// Unlike the other two dates this one is nullable, so a row can carry no value here.
        /// </summary>
        DateTime? datalicenziamento;
        public DateTime? DataLicenziamento { get { return datalicenziamento; } set { datalicenziamento = value; OnPropertyChanged("DataLicenziamento"); } }

        string tiporapporto;
        public string TipoRapporto { get { return tiporapporto; } set { tiporapporto = value; OnPropertyChanged("TipoRapporto"); } }

        int? oreextra;
        public int? OreExtra { get { return oreextra; } set { oreextra = value; OnPropertyChanged("OreExtra"); } }

        decimal? giornilavorati;
        public decimal? GiorniLavorati { get { return giornilavorati; } set { giornilavorati = value; OnPropertyChanged("GiorniLavorati"); } }

        /// <summary>
        /// StampaDati sums this field for the women and under-29 totals and for each month's total
        /// row.
        /// </summary>
        decimal valoreula;
        public decimal ValoreULA { get { return valoreula; } set { valoreula = value; OnPropertyChanged("ValoreULA"); } }

        /// <summary>
        /// StampaDati sums this and ValoreULATD per month, each apart from ValoreULA.
        /// </summary>
        decimal valoreulati;
        public decimal ValoreULATI { get { return valoreulati; } set { valoreulati = value; OnPropertyChanged("ValoreULATI"); } }

        decimal valoreulatd;
        public decimal ValoreULATD { get { return valoreulatd; } set { valoreulatd = value; OnPropertyChanged("ValoreULATD"); } }

        /// <summary>
        /// These two flags pick which rows' ValoreULA go into the women and under-29 totals.
        /// </summary>
        bool swdonna;
        public bool swDonna { get { return swdonna; } set { swdonna = value; OnPropertyChanged("swDonna"); } }

        bool swminore29anni;
        public bool swMinore29Anni { get { return swminore29anni; } set { swminore29anni = value; OnPropertyChanged("swMinore29Anni"); } }


        /// <summary>
        /// StampaDati fills these two on monthly total rows with the ValoreULA sum of the flagged
        /// rows; for example, a flagged row at 1.00 and an unflagged row at 0.50 give 1.00.
        /// </summary>
        decimal valoredonne;
        public decimal ValoreDonne { get { return valoredonne; } set { valoredonne = value; OnPropertyChanged("ValoreDonne"); } }

        decimal valoreminori29;
        public decimal ValoreMinori29 { get { return valoreminori29; } set { valoreminori29 = value; OnPropertyChanged("ValoreMinori29"); } }

    }
}
