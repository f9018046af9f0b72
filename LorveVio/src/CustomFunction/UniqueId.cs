namespace LorveVio.CustomFunction
{
    public static class UniqueId
    {
        /// <summary>A new key of 32 characters, the width of the VARCHAR(32) key columns.</summary>
        public static string UniqueIdString() => Guid.NewGuid().ToString("N");
    }
}
