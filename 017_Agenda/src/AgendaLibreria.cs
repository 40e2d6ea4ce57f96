/*
 * Declares an empty public class in the Agenda namespace, with no members.
 */
namespace Agenda
{
    public class AgendaLibreria
    {
    }

}
