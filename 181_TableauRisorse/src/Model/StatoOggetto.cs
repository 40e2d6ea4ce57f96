/*
 * Occupancy state of an item: occupied, free or partly occupied.
 */
using GestioneAnagrafica.Model;

namespace TableauRisorse.Model
{
    public enum StatoOggetto
    {
        Occupato = 0,
        Libero = 1,
        ParzialmenteOccupato = 2
    }
}
