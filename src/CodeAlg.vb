' Holds program-wide references to event-raising objects of several types, each declared
' WithEvents so that any method in this module with a Handles clause naming a field is bound to
' that field's current object. Every field starts as Nothing, so no events are handled until an
' object is assigned. Reassigning a field detaches its handlers from the old object and attaches
' them to the new one.
Partial Module CodeAlg
    ''' <summary>
    ''' Module fields are shared, so each name refers to a single instance for the whole program,
    ''' reachable from any code.
    ''' </summary>
    Public WithEvents Окно10Кнопка20 As runB
    Public WithEvents Окно10Интернет10 As runI
    Public WithEvents Окно10Рисунок20 As runPb
    Public WithEvents Окно10Надпись110 As runLb
    Public WithEvents Окно10Надпись130 As runLb
    Public WithEvents Окно10Надпись140 As runLb
    Public WithEvents Окно10Надпись150 As runLb
    Public WithEvents Окно10Надпись160 As runLb
    Public WithEvents Окно10Надпись170 As runLb
    Public WithEvents Окно10ПамятьСТТираж0 As runM
    Public WithEvents Окно10КнопкаЦил0 As runB
    Public WithEvents Окно10КнопкаОбЦилиндр0 As runB
    Public WithEvents Окно10ПамятьМ30 As runM
    Public WithEvents Окно10Рисунок10 As runPb
    Public WithEvents Окно10Текстовый_документ10 As runRT
    Public WithEvents Окно10КнопкаОпысАС0 As runB
    Public WithEvents Окно10КнопкаОбразцы0 As runB
    Public WithEvents Окно10Кнопка30 As runB
    Public WithEvents Окно10КнопкаРасчФорм0 As runB
    Public WithEvents Окно10Текст10 As runT
    Public WithEvents Окно10Кнопка10 As runB
    Public WithEvents Окно10ИнструментНазад0 As runTsb
    Public WithEvents Окно10ИнструментВперед0 As runTsb
    Public WithEvents Окно10ИнструментОбновить0 As runTsb
    Public WithEvents Окно10ИнструментДомой0 As runTsb
    Public WithEvents Окно10Тираж0 As runT
    Public WithEvents Окно10Обьем0 As runT
    Public WithEvents Окно10Форма0 As runT
    Public WithEvents Окно10РасчетОбьем0 As runB
    Public WithEvents Окно10КнопкаАС0 As runB
    Public WithEvents Окно10КнопкаСохрАС0 As runB
    Public WithEvents Окно10Полимер0 As runB
    Public WithEvents Окно10КнопкаПсохранить0 As runB
    ''' <summary>
    ''' This is the only field of type runF; the PoleznieObj fields below are each bound separately.
    ''' </summary>
    Public WithEvents _Полезные_объекты0_Полезные_объекты0 As runF
    ''' <summary>
    ''' Setting any of these fields to Nothing stops its events from reaching its handlers without
    ''' removing them.
    ''' </summary>
    Public WithEvents _Полезные_объекты0_Экран0 As PoleznieObj
    Public WithEvents _Полезные_объекты0_Файлы_и_папки0 As PoleznieObj
    Public WithEvents _Полезные_объекты0_Прерывания0 As PoleznieObj
    Public WithEvents _Полезные_объекты0_Система0 As PoleznieObj
    Public WithEvents _Полезные_объекты0_Реестр0 As PoleznieObj
    Public WithEvents _Полезные_объекты0_Вызвать_событие0 As PoleznieObj
    Public WithEvents _Полезные_объекты0_Текст0 As PoleznieObj
    Public WithEvents _Полезные_объекты0_Показать_сообщение0 As PoleznieObj
    Public WithEvents _Полезные_объекты0_Дата0 As PoleznieObj
    Public WithEvents _Полезные_объекты0_Расширенные_возможности0 As PoleznieObj
End Module
