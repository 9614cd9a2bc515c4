namespace ADODB
{
  public enum LockTypeEnum
  {
    /// <summary>
    /// The default of Recordset.Open; such a recordset refuses AddNew and Update.
    /// </summary>
    adLockReadOnly = 1,
    adLockOptimistic = 3,
  }
}
