/*
 * Supplies an entity configuration for the tipicampo model that sets nothing, so EF Core's
 * conventions alone decide its mapping.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext.Mapping;

namespace Libreria.DataContext.Mapping
{
    public class tipicampo : IEntityTypeConfiguration<Libreria.Model.tipicampo>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tipicampo> modelBuilder)
        {

        }
    }
}
