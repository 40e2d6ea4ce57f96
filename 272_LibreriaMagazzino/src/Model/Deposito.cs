/*
 * Describes a depot as a data record: links by IdAziende, IdAziendeAttivita and IdSede, nullable
 * sw flags for its role and meal incidence, HACCP document names, an end-of-use date and ten
 * department name slots. Only IsSelected raises a change notification. A bound list can therefore
 * show a tick per depot, while edits to the other properties do not refresh the UI by themselves.
 */
using Libreria;
using Microsoft.EntityFrameworkCore.Migrations;
using System;
using System.ComponentModel.DataAnnotations;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// A depot. It inherits from ZENRELORModel, whose OnPropertyChanged lets IsSelected notify bindings.
    /// </summary>
    public class Deposito : ZENRELORModel
    {
        public int Id { get; set; }
        public Int16 IdAziende { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// IdAziendeAttivita, CodiceAttivita and IdSede are nullable, so a depot may have none of
        /// them set; IdAziende is a non-null Int16 and is 0 until assigned.
        /// </summary>
        public Int32? IdAziendeAttivita { get; set; }
        public Int32? CodiceAttivita { get; set; }
        public Int32? IdSede { get; set; }
        public Boolean? swHtlIncidenzaColazione { get; set; }
        public Boolean? swHtlIncidenzaPranzo { get; set; }
        public Boolean? swHtlIncidenzaCena { get; set; }
        public Boolean? swDepositoPrincipale { get; set; }
        public Boolean? swDepositoMateriePrime { get; set; }
        public Boolean? swDepositoSemilavorati { get; set; }
        public string HaccpProcedura { get; set; }
        public string HaccpScheda { get; set; }
        /// <summary>
        /// A null DataFineUtilizzo means no end date is recorded; nothing in this class reads it.
        /// </summary>
        public DateTime? DataFineUtilizzo { get; set; }
        /// <summary>
        /// Names of the depot's ten departments, printed on the inventory by department.
        /// </summary>
        public string Reparto01 { get; set; }
        public string Reparto02 { get; set; }
        public string Reparto03 { get; set; }
        public string Reparto04 { get; set; }
        public string Reparto05 { get; set; }
        public string Reparto06 { get; set; }
        public string Reparto07 { get; set; }
        public string Reparto08 { get; set; }
        public string Reparto09 { get; set; }
        public string Reparto10 { get; set; }
        /// <summary>
        /// This backing field exists because IsSelected needs a setter that notifies, which an
        /// auto-property cannot do.
        /// </summary>
        bool isselected;
        /// <summary>
        /// The setter passes the name as a literal string, which must match the property name for
        /// bindings to refresh.
        /// </summary>
        public bool IsSelected { get => isselected; set { isselected = value; OnPropertyChanged("IsSelected"); } }
    }
}
