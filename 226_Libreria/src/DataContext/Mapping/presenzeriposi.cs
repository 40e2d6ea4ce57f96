/*
 * Maps rest entries, each tied to one employment relation through IdRapportiLavoro, which exposes
 * them as its presenzeriposi collection.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class presenzeriposi : IEntityTypeConfiguration<Libreria.Model.presenzeriposi>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.presenzeriposi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.rapportilavoro).WithMany(z => z.presenzeriposi).HasForeignKey(z => z.IdRapportiLavoro);
        }
    }
}
