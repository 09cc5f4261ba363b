/*
 * Lists the kinds of stored data, with explicit numeric values 0 to 4.
 */
namespace SimpleServerDB {
    public enum DataType {
        Password = 0,
        Email = 1,
        Username = 2,
        SerialKey = 3,
        PlainText = 4
    }
}
