using System;

namespace Libreria.Model
{
    /// <summary>
    /// Valori dei vari elementi retributivi per: livelli, rapporti di lavoro, contratti, provincia, ed aziende
    /// </summary>
    public class valoripaga
    {

        ///<summary>Identificativo univoco tabella</summary>
        public int Id { get; set; }

        ///<summary>Id elemento retributivo</summary>
        public int IdElemento { get; set; }

        ///<summary>Id livello</summary>
        public int? IdLivello { get; set; }

        ///<summary>Id rapporto lavoro</summary>
        public int? IdRapporto { get; set; }

        ///<summary>Id contratto</summary>
        public int? IdContratto { get; set; }

        ///<summary>Id provincia</summary>
        public int? IdProvincia { get; set; }

        ///<summary>Data decorrenza</summary>
        public DateTime Decorrenza { get; set; }

        ///<summary>Valore dell'elemento retributivo</summary>
        public decimal Valore { get; set; }

        ///<summary>Id azienda validità valori elementi</summary>
        public int? IdAzienda { get; set; }



        ///Elementi Retributivi Elementi
        public virtual elementiretributivi elementiretributivi { get; set; }


        ///Tabelle Stipendiali Livelli
        public virtual livelli livelli { get; set; }


        ///Rapporti di lavoro
        public virtual rapportilavorovarianti rapportilavorovarianti { get; set; }


        ///Contratti Collettivi
        public virtual contratti contratti { get; set; }












        /// <summary>
        /// Costruttore
        /// </summary>
        public valoripaga()
        {
        }


    }
}
