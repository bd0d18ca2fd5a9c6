''' <summary>
''' INT_ERR_xxx. Application Defined Errors.
''' </summary>
''' <remarks>
''' </remarks>
Public Class TYPPervasiveReturncode

  ' Operation successful.
  Public Const cSuccess As Short = 0

  ' cParameterInvalid: * An argument was passed to the function that is incorrect.
  ' * An argument was passed with an invalid value.
  Public Const cParameterInvalid As Short = 1

  ' cIOError Read/write operation failed. This can happen if a hard dirve or
  ' CDROM is full or if a data file was deleted or updated by some other
  ' application.
  Public Const cIOError As Short = 2

  ' cFileNotOpen. The application called a function on a file that was not open.
  Public Const cFileNotOpen As Short = 3

  ' cKeyNotFound Function completed successfully, but no record was found that
  ' matched the passed value(s).
  Public Const cKeyNotFound As Short = 4

  ' Function completed successfully, but a record with the given key already
  ' exists. This error is only returned when the application requests duplicate
  ' protection.
  Public Const cDuplicateKey As Short = 5

  ''' <summary>
  ''' Catch-all for a caught exception. These are plain Short constants compared by value, so each
  ''' code must stay distinct.
  ''' </summary>
  Public Const cException As Short = 6                             ' Any Exception
End Class
