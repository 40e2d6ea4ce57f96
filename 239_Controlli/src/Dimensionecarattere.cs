namespace Controlli
{
}
