/*
 * Configures the rows that link technicians to resources, a technician through IdTecnico and a
 * resource through IdRisorsa. Together the two one-to-many relationships form a many-to-many.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class tecnicirisorse : IEntityTypeConfiguration<Libreria.Model.tecnicirisorse>
	{
        public void Configure(EntityTypeBuilder<Libreria.Model.tecnicirisorse> modelBuilder)
        {
            // This relationship is also declared from the technician side, so both declarations
            // must keep the same key.
            modelBuilder.HasOne(z => z.tecnici)
                .WithMany(z => z.tecnicirisorse)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasOne(z => z.risorse)
                .WithMany(z => z.tecnicirisorse)
                .HasForeignKey(z => z.IdRisorsa);
        }
    }
}
