/*
 * Registers a configuration that adds nothing, so this entity is mapped by conventions and any
 * model attributes only.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class storicoprenotazioniutenti : IEntityTypeConfiguration<Libreria.Model.storicoprenotazioniutenti>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazioniutenti> modelBuilder)
    {
    }
}
