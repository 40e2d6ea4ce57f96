/*
 * Maps agenda with three many-to-one links to parents and three one-to-many child collections.
 * Every child collection is keyed by IdAgenda.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class agenda : IEntityTypeConfiguration<Libreria.Model.agenda>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.agenda> modelBuilder)
        {
            // The navigation tecnici uses the singular key IdTecnico. The inverse collection on
            // the technician entity is named agenda.
            modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.agenda).HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasOne(z => z.clientiinterno).WithMany(z => z.agenda).HasForeignKey(z => z.IdClientiInterno);
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.agenda).HasForeignKey(z => z.IdAnagrafica);
            // promemoria, notaspese and dafatturare each need an IdAgenda property and an agenda
            // reference for these three lines to map.
            modelBuilder.HasMany(z => z.promemoria).WithOne(z => z.agenda).HasForeignKey(z => z.IdAgenda);
            modelBuilder.HasMany(z => z.notaspese).WithOne(z => z.agenda).HasForeignKey(z => z.IdAgenda);
            modelBuilder.HasMany(z => z.dafatturare).WithOne(z => z.agenda).HasForeignKey(z => z.IdAgenda);
        }
    }
}
