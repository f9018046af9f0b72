namespace selrebex.DataSetProvider
{
    /// <summary>
    ///  The consumer wants to "consume" an external data source, in this
    ///  case a DataSet
    /// </summary>
    internal interface IEBinderConsumer
    {
        
        /// <summary>
        /// Called first, before any column or item of a bind.
        /// </summary>
        void onBindStart();
        /// <summary>
        /// Called once for each column of the source.
        /// </summary>
        void onBindNewColumn( object Column, object Source );
        /// <summary>
        /// Returning false stops the bind.
        /// </summary>
        bool onBindContinue();
        /// <summary>
        /// Called once for each row of the source.
        /// </summary>
        void onBindNewItem( object Item, object Source );
        /// <summary>
        /// Called last, closing the bind.
        /// </summary>
        void onBindEnd();

	}
}
