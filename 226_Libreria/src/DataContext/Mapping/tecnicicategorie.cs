/*
 * Registers the technician category entity without extra rules, so EF Core maps it by convention
 * and annotations only.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class tecnicicategorie : IEntityTypeConfiguration<Libreria.Model.tecnicicategorie>
	{
        public void Configure(EntityTypeBuilder<Libreria.Model.tecnicicategorie> modelBuilder)
        {
        }
    }
}
