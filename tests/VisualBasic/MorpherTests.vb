Imports Client_Morpher.ru.morpher.www

Public Class MorpherTests

    Public Sub New()
        ' Runs before each test so the client reads its address from App.config.
        Stand_ins.Use()
    End Sub

    <Fact>
    Public Sub GetFormsGivesTheSixSingularCasesByTheWordsEnding()
        Dim client As New Morpher()
        ' Cases run nominative, genitive, dative, accusative, instrumental, prepositional; this
        ' inanimate masculine repeats the nominative as accusative.
        Assert.Equal({"рубль", "рубля", "рублю", "рубль", "рублем", "рубле"}, client.GetForms("рубль"))
        Assert.Equal({"книга", "книги", "книге", "книгу", "книгой", "книге"}, client.GetForms("книга"))
        Assert.Equal({"поле", "поля", "полю", "поле", "полем", "поле"}, client.GetForms("поле"))
        ' An indeclinable word yields its one form six times.
        Assert.Equal(Enumerable.Repeat("табу", 6), client.GetForms("табу"))
    End Sub

    <Fact>
    Public Sub GetAll5GivesTheSingularThenThePluralForms()
        ' Six singular cases, then the six plural in the same order.
        Assert.Equal({"стол", "стола", "столу", "стол", "столом", "столе", "столы", "столов", "столам", "столы", "столами", "столах"}, New Morpher().GetAll5("стол"))
        Assert.Equal({"нож", "ножа", "ножу", "нож", "ножом", "ноже", "ножи", "ножей", "ножам", "ножи", "ножами", "ножах"}, New Morpher().GetAll5("нож"))
    End Sub

    <Fact>
    Public Sub SoglasovatPutsTheWordInTheFormThatAgreesWithTheNumber()
        Dim client As New Morpher()
        ' 1 and 21 take nominative singular, 2 and 104 genitive singular, 5, 11 and 112 genitive
        ' plural, because endings 11–14 override the last digit.
        Assert.Equal({"1 рубль", "2 рубля", "5 рублей", "11 рублей", "21 рубль", "104 рубля", "112 рублей"},
                     {1UI, 2UI, 5UI, 11UI, 21UI, 104UI, 112UI}.Select(Function(n) client.Soglasovat(n, "рубль")))
    End Sub

    <Fact>
    Public Sub GetFormsAsyncRaisesGetFormsCompletedWithTheForms()
        Dim client As New Morpher()
        Dim forms As String() = Stand_ins.Completed(Of String())(
            Sub(hand)
                ' Attached before the call starts, so the event cannot be missed.
                AddHandler client.GetFormsCompleted, Sub(sender, e) hand(e.Result)
                client.GetFormsAsync("неделя")
            End Sub)
        Assert.Equal({"неделя", "недели", "неделе", "неделю", "неделей", "неделе"}, forms)
    End Sub
End Class
