''' <summary>
''' Walks every entry of FrmMente's type list and checks that each sets Get_Type to its own
''' four-character code of capitals or digits, shown in Get_Type_TextBox after the entry's text.
''' </summary>
Public Class TypeListTests
    <Fact>
    Sub EachTypeGivesItsCodeAndText()
        RunUI(Sub()
                  Dim mente As New FrmMente
                  mente.Show()
                  Assert.Equal("選択して下さい", mente.In_TypeStyle.Text)
                  Dim codes As New HashSet(Of String)
                  For i As Integer = 0 To mente.In_TypeStyle.Items.Count - 1
                      mente.In_TypeStyle.SelectedIndex = i
                      Assert.Matches("^[A-Z0-9]{4}$", Get_Type)
                      Assert.True(codes.Add(Get_Type), Get_Type & " is given twice")
                      Assert.Equal(mente.In_TypeStyle.Items(i) & " ---> [" & Get_Type & "]", mente.Get_Type_TextBox.Text)
                  Next
                  ' All 35 entries gave distinct codes.
                  Assert.Equal(35, codes.Count)
                  mente.In_TypeStyle.SelectedItem = "メニュー"
                  Assert.Equal("MENU", Get_Type)
                  mente.Dispose()
              End Sub)
    End Sub
End Class
