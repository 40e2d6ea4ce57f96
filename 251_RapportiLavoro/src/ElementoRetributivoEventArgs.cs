/*
 * Event data that carries only the integer Id of a selected pay element.
 */
using System;

namespace RapportiLavoro
{
    public class ElementoRetributivoEventArgs:EventArgs
    {
        public int Id { get; set; }
    }
}
