/*
 * Child record that ties one comunicazioni, through the required IdComunicazione, to an optional
 * tecnici and a DataOraLettura timestamp.
 */
using System;

namespace Libreria.Model;

public class comunicazioniletture
{
    public int Id { get; set; }

    public int IdComunicazione { get; set; }

    public Nullable<int> IdTecnico { get; set; }

    public System.DateTime DataOraLettura { get; set; }

    public virtual comunicazioni comunicazioni { get; set; }
    public virtual tecnici tecnici { get; set; }
}
