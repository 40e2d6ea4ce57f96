/*
 * Records one numbering entry for a payslip type on an employment-relationship variant: a
 * one-character Tipo, a timestamp, a page and a number. IdCedolini is nullable, so an entry can
 * exist without a payslip id, while every other key is a plain int that reads 0 until set.
 */
using System;
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Cedolininumerazioni : ZENRELORModel
    {
        private int id;
        private int idrapportilavorovarianti;
        private int idcedolinitipi;
        private int? idcedolini;
        private String tipo;
        private DateTime dataora;
        private int pagina;
        private int numero;

        public int Id
        {
            get { return id; }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdRapportiLavoroVarianti
        {
            get { return idrapportilavorovarianti; }

            set
            {
                idrapportilavorovarianti = value;
                OnPropertyChanged("IdRapportiLavoroVarianti");
            }
        }

        public int IdCedoliniTipi
        {
            get { return idcedolinitipi; }

            set
            {
                idcedolinitipi = value;
                OnPropertyChanged("IdCedoliniTipi");
            }
        }

        public int? IdCedolini
        {
            get { return idcedolini; }

            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini");
            }
        }

        /// <summary>
        /// The setter accepts any string; LunghezzaMax(1) is the only limit declared on Tipo.
        /// </summary>
        [LunghezzaMax(1)]
        public String Tipo
        {
            get { return tipo; }

            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        /// <summary>
        /// DataOra is a non-nullable DateTime and reads DateTime.MinValue until set.
        /// </summary>
        public DateTime DataOra
        {
            get { return dataora; }

            set
            {
                dataora = value;
                OnPropertyChanged("DataOra");
            }
        }

        /// <summary>
        /// Pagina carries CifreIntere(1) while Numero has no digit attribute; neither setter checks
        /// range.
        /// </summary>
        [CifreIntere(1)]
        public int Pagina
        {
            get { return pagina; }

            set
            {
                pagina = value;
                OnPropertyChanged("Pagina");
            }
        }

        public int Numero
        {
            get { return numero; }

            set
            {
                numero = value;
                OnPropertyChanged("Numero");
            }
        }
    }
}
