' Saves one payout record as a text file of fields separated by Chr(254), using the Scripting
' FileSystemObject. flush writes the private fields in a fixed order after a leading "pay" tag.
' getPayout splits such a file back into a new payout object, so both methods must keep the same
' field order. The properties are plain wrappers over those fields.
Imports Scripting

Class payout
  ''' <summary>
  ''' Backing fields for the properties below; flush reads these directly rather than going through
  ''' the properties.
  ''' </summary>
  Private mvarposID As Integer 'local copy
  Private mvarcashierID As Integer 'local copy
  Private mvarmanagerID As Integer 'local copy
  Private mvartransactionID As String 'local copy
  Private mvartransactionDate As Date 'local copy
  Private mvarsigned As String 'local copy
  Private mvaramount As Decimal 'local copy
  Private mvarnarrative As String 'local copy

  Public Property narrative() As String
    Get
      narrative = mvarnarrative
    End Get
    Set(ByVal Value As String)
      mvarnarrative = Value
    End Set
  End Property

  Public Property amount() As Decimal
    Get
      amount = mvaramount
    End Get
    Set(ByVal Value As Decimal)
      mvaramount = Value
    End Set
  End Property

  Public Property signed() As String
    Get
      signed = mvarsigned
    End Get
    Set(ByVal Value As String)
      mvarsigned = Value
    End Set
  End Property

  Public Property transactionDate() As Date
    Get
      transactionDate = mvartransactionDate
    End Get
    Set(ByVal Value As Date)
      mvartransactionDate = Value
    End Set
  End Property

  Public Property transactionID() As String
    Get
      transactionID = mvartransactionID
    End Get
    Set(ByVal Value As String)
      mvartransactionID = Value
    End Set
  End Property

  Public Property managerID() As Integer
    Get
      managerID = mvarmanagerID
    End Get
    Set(ByVal Value As Integer)
      mvarmanagerID = Value
    End Set
  End Property

  Public Property cashierID() As Integer
    Get
      cashierID = mvarcashierID
    End Get
    Set(ByVal Value As Integer)
      mvarcashierID = Value
    End Set
  End Property

  Public Property posID() As Integer
    Get
      posID = mvarposID
    End Get
    Set(ByVal Value As Integer)
      mvarposID = Value
    End Set
  End Property

  ''' <summary>
  ''' Builds and returns a new payout instead of filling this instance; if no file exists at lPath,
  ''' the result is Nothing.
  ''' </summary>
  Public Function getPayout(ByRef lPath As String) As payout
    Dim objFS As Scripting.FileSystemObject

    Dim tmpPayout As payout
    Dim dta As Object
    Dim tmp_str As String
    Dim myFile As Scripting.TextStream

    objFS = New Scripting.FileSystemObject

    If objFS.FileExists(lPath) Then
      tmpPayout = New payout

      myFile = objFS.OpenTextFile(lPath, IOMode.ForReading, False, Tristate.TristateFalse)

      'Read the contents of the file.
      tmp_str = myFile.ReadAll
      ' Index 0 holds the "pay" tag that flush writes, so the data fields start at index 1, in
      ' flush's order, ending with transactionID at index 8.
      dta = Split(tmp_str, Chr(254))

      ' Each string is converted implicitly to the property's type, so a field that is not a valid
      ' number or date raises an error here, before the file is closed.
      tmpPayout.amount = dta(1)
      tmpPayout.cashierID = dta(2)
      tmpPayout.managerID = dta(3)
      tmpPayout.narrative = dta(4)
      tmpPayout.posID = dta(5)
      tmpPayout.signed = dta(6)
      tmpPayout.transactionDate = dta(7)
      tmpPayout.transactionID = dta(8)

      myFile.Close()
    End If

    getPayout = tmpPayout
  End Function

  ''' <summary>
  ''' With no path, always writes the record under the complete folder as posID_transactionID.pay
  ''' and then copies it onward; for example, posID 3 and transactionID "T17" give 3_T17.pay.
  ''' </summary>
  Public Sub flush(Optional ByRef path As String = "")
    Dim fsoCore As Scripting.FileSystemObject
    Dim fname As String
    Dim fstr As String
    Dim myFile As Scripting.TextStream
    Dim trans As Object

    fsoCore = New Scripting.FileSystemObject

    ' The tag takes the first slot, which is why getPayout starts reading at index 1.
    fstr = fstr & "pay" & Chr(254)
    fstr = fstr & mvaramount & Chr(254)
    fstr = fstr & mvarcashierID & Chr(254)
    fstr = fstr & mvarmanagerID & Chr(254)
    fstr = fstr & mvarnarrative & Chr(254)
    fstr = fstr & mvarposID & Chr(254)
    fstr = fstr & mvarsigned & Chr(254)
    fstr = fstr & mvartransactionDate & Chr(254)
    fstr = fstr & mvartransactionID

    If path = "" Then
      ' Opening for writing with create set to True replaces any existing file with the same name.
      myFile = fsoCore.OpenTextFile(fname & "complete\" & mvarposID & "_" & mvartransactionID & ".pay", IOMode.ForWriting, True, Tristate.TristateFalse)
      myFile.Write(fstr)
      myFile.Close()

      If trans.imgSuppress.Visible Then
        ' The final True argument lets CopyFile overwrite a copy already in the target folder.
        fsoCore.CopyFile(fname & "complete\" & mvarposID & "_" & mvartransactionID & ".pay", fname & "suppress\" & mvarposID & "_" & mvartransactionID & ".pay", True)
      Else
        fsoCore.CopyFile(fname & "complete\" & mvarposID & "_" & mvartransactionID & ".pay", fname & "post\" & mvarposID & "_" & mvartransactionID & ".pay", True)
      End If
    Else
      ' When a path is given, the record is written only if that path does not already exist, and
      ' it is still written under the complete-folder name, not to path itself.
      If Not fsoCore.FileExists(path) Then
        myFile = fsoCore.OpenTextFile(fname & "complete\" & mvarposID & "_" & mvartransactionID & ".pay", IOMode.ForWriting, True, Tristate.TristateFalse)
        myFile.Write(fstr)
        myFile.Close()
      End If
    End If
  End Sub


End Class
