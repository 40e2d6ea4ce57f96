/*
 * Configure adds no key, relationship or precision, so the travasicentropaghe entity is mapped by
 * EF Core's default conventions alone.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class travasicentropaghe : IEntityTypeConfiguration<Model.travasicentropaghe>
    {
        public void Configure(EntityTypeBuilder<Model.travasicentropaghe> modelBuilder)
        {

        }

    }
}
