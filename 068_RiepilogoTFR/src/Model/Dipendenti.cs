/*
 * Holds basic employment-relationship data for one person in plain backing fields, without the
 * change notification used by the models derived from ZENRELORModel.
 */
using System;

namespace RiepilogoTFR.Model
{
    public class Dipendenti 
    {
        private int idrapporto;
        public int IdRapporto { get { return idrapporto; } set { idrapporto = value; } }
        private string nome;
        public string Nome { get { return nome; } set { nome = value; } }
        private DateTime dataassunzione;
        public DateTime DataAssunzione { get { return dataassunzione; } set { dataassunzione = value; } }
        /// <summary>
        /// Null when no end date is set; DataAssunzione is non-nullable and holds DateTime.MinValue
        /// after the empty constructor.
        /// </summary>
        private DateTime? datalicenziamento;
        public DateTime? DataLicenziamento { get { return datalicenziamento; } set { datalicenziamento = value; } }
        private int matricola;
        public int Matricola { get { return matricola; } set { matricola = value; } }
        private int? identificativoaziendale;
        public int? IdentificativoAziendale { get { return identificativoaziendale; } set { identificativoaziendale = value; } }
        public Dipendenti()
        {

        }
    }
}
