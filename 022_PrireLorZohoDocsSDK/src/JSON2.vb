Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.IO
Imports System.Web
Imports System.Xml.Serialization
Imports Newtonsoft.Json.Linq
Imports PrireLor.ZohoDocsSDK.A

Namespace PrireLor.ZohoDocsSDK
    ''' <summary>
    ''' JSON2 only groups the reply classes. Each top-level wrapper keeps the raw JToken next to the
    ''' typed response, so keys that are not modelled stay reachable. Only MESSAGE has a
    ''' JsonProperty attribute. Every other property binds by its own name, which Json.NET matches
    ''' without regard to case, so renaming a property breaks binding but changing its case does
    ''' not.
    ''' </summary>
    Public Class JSON2

        ''' <summary>
        ''' Структура JSON при создании файла в папке
        ''' https://docs.zoho.com/DocsAPI/
        ''' </summary>
        Public Class JSON_CreatesNewFile
            ''' <summary>
            ''' Ответ запроса в JSON
            ''' </summary>
            Public Property JSON As JToken
            ''' <summary>
            ''' Структура JSON
            ''' </summary>
            Public Property response As JSON_CreatesNewFile_Response
        End Class

        ''' <summary>
        ''' Ответ Сервера
        ''' </summary>
        Public Class JSON_CreatesNewFile_Response
            ''' <summary>
            ''' Here result is a single object, while the publish, share and content replies declare
            ''' it as a list. A reply whose shape differs from the declared one makes Json.NET throw
            ''' during deserialization rather than leave the property empty.
            ''' </summary>
            Public Property result As JSON_CreatesNewFile_Result
            ''' <summary>
            ''' Ссылка
            ''' </summary>
            Public Property uri As String
            ''' <summary>
            ''' Текст ответа сервера
            ''' </summary>
            Public Property message As String
        End Class
        ''' <summary>
        ''' Результаты сообщения сервера
        ''' </summary>
        Public Class JSON_CreatesNewFile_Result
            ''' <summary>
            ''' Результаты сервера
            ''' </summary>
            Public Property Result As JSON_CreatesNewFile_Result1
        End Class
        ''' <summary>
        ''' The link is read as response.result.Result.URL. The two Result levels live in different
        ''' classes, so matching names without regard to case causes no clash. Any missing level
        ''' leaves the whole chain Nothing from that point on, so check each step before reading
        ''' URL.
        ''' </summary>
        Public Class JSON_CreatesNewFile_Result1
            ''' <summary>
            ''' Ссылка на документ
            ''' </summary>
            Public Property URL As String
        End Class

        ''' <summary>
        ''' Структура JSON при выводе списка
        ''' https://docs.zoho.com/DocsAPI/
        ''' </summary>
        Public Class JSON_ListAllFiles
            ''' <summary>
            ''' Результат запроса в JSON
            ''' </summary>
            Public Property JSON As JToken
            ''' <summary>
            ''' Список файлов
            ''' </summary>
            Public Property FILES As List(Of JSON_ListAllFiles_FILE)
        End Class
        ''' <summary>
        ''' Список меню
        ''' </summary>
        Public Class JSON_ListAllFiles_FILE
            ''' <summary>
            ''' Корзина
            ''' </summary>
            Public Property IS_TRASHED As String
            ''' <summary>
            ''' Имя автора
            ''' </summary>
            Public Property AUTHOR_NAME As String
            ''' <summary>
            ''' Тип Документа
            ''' </summary>
            Public Property DOCTYPE As String
            ''' <summary>
            ''' ID автора
            ''' </summary>
            Public Property AUTHOR_ID As String
            ''' <summary>
            ''' ID Папки
            ''' </summary>
            Public Property FOLDER_ID As String
            ''' <summary>
            ''' obs
            ''' </summary>
            Public Property SCOPE As Integer
            ''' <summary>
            ''' Автор
            ''' </summary>
            Public Property AUTHOR As String
            ''' <summary>
            ''' Время создания файла
            ''' </summary>
            Public Property CREATED_TIME_IN_MILLISECONDS As Long
            ''' <summary>
            ''' ображение файла пред. Документ
            ''' </summary>
            Public Property FILE_EXTN As String
            ''' <summary>
            ''' ID документа
            ''' </summary>
            Public Property DOCID As String
            ''' <summary>
            ''' Автор последней записи
            ''' </summary>
            Public Property LAST_MODIFIEDBY_AUTHOR_NAME As String
            ''' <summary>
            ''' Имя адреса
            ''' </summary>
            Public Property ENCATT_NAME As String
            ''' <summary>
            ''' Избранное
            ''' </summary>
            Public Property IS_FAVOURITE As Boolean
            ''' <summary>
            ''' Название HTML страницы
            ''' </summary>
            Public Property ENCHTML_NAME As String
            ''' <summary>
            ''' Время последней операции
            ''' </summary>
            Public Property LAST_OPENED_TIME As String
            ''' <summary>
            ''' Время последней операции в мс
            ''' </summary>
            Public Property LAST_OPENED_TIME_IN_MILLISECONDS As Long
            ''' <summary>
            ''' Используется
            ''' </summary>
            Public Property IS_LOCKED As Boolean
            ''' <summary>
            ''' Электронный адрес автора
            ''' </summary>
            Public Property AUTHOR_EMAIL As String
            ''' <summary>
            ''' Время создания документа
            ''' </summary>
            Public Property CREATED_TIME As String
            ''' <summary>
            ''' Название документа
            ''' </summary>
            Public Property DOCNAME As String
            ''' <summary>
            ''' Тип файла
            ''' </summary>
            Public Property FILETYPE As String
            ''' <summary>
            ''' Название документа
            ''' </summary>
            Public Property TRIM_DOCNAME As String
            ''' <summary>
            ''' Время последней записи в файоеая система в мс
            ''' </summary>
            Public Property LAST_MODIFIEDTIME_IN_MILLISECONDS As Long
            ''' <summary>
            ''' Доп. свойства
            ''' </summary>
            Public Property EXTRA_PROP As String
            ''' <summary>
            ''' последний автор записей
            ''' </summary>
            Public Property LAST_MODIFIEDBY As String
            ''' <summary>
            ''' Ссылка на URL
            ''' </summary>
            Public Property ENCURL_NAME As String
            ''' <summary>
            ''' Показать расшаренные документы
            ''' </summary>
            Public Property IS_SHARED As Boolean
            ''' <summary>
            ''' Время последних записей
            ''' </summary>
            Public Property LAST_MODIFIEDTIME As String
            ''' <summary>
            ''' Сервис авторизации Zoho
            ''' </summary>
            Public Property SERVICE_TYPE As String
        End Class

        ''' <summary>
        ''' Получения ссылки на документ
        ''' </summary>
        Public Class JSON_PublishFile
            ''' <summary>
            ''' Ответ запроса в JSON
            ''' </summary>
            Public Property JSON As JToken
            ''' <summary>
            ''' Ответ Сервера
            ''' </summary>
            Public Property response As List(Of JSON_PublishFile_Response)
        End Class
        ''' <summary>
        ''' Ответ Сервера
        ''' </summary>
        Public Class JSON_PublishFile_Response
            ''' <summary>
            ''' Ссылка
            ''' </summary>
            Public Property uri As String
            ''' <summary>
            ''' Текст ответа сервера
            ''' </summary>
            Public Property message As String
            ''' <summary>
            ''' Результат сервера
            ''' </summary>
            Public Property result As List(Of JSON_PublishFile_Result)
        End Class
        ''' <summary>
        ''' Результат сервера
        ''' </summary>
        Public Class JSON_PublishFile_Result
            ''' <summary>
            ''' Ссылка (PermaLink)
            ''' </summary>
            Public Property permaLink As String
        End Class

        ''' <summary>
        ''' Изменение прав у расшаренного документа
        ''' </summary>
        Public Class JSON_UpdateSharedFilePermission
            ''' <summary>
            ''' Ответ запроса в JSON
            ''' </summary>
            Public Property JSON As JToken
            ''' <summary>
            ''' Ответ Сервера
            ''' </summary>
            Public Property response As List(Of JSON_UpdateSharedFilePermission_Response)
        End Class
        ''' <summary>
        ''' Ответ Сервера
        ''' </summary>
        Public Class JSON_UpdateSharedFilePermission_Response
            ''' <summary>
            ''' Ссылка
            ''' </summary>
            Public Property uri As String
            ''' <summary>
            ''' Текст ответа сервера
            ''' </summary>
            Public Property message As String
            ''' <summary>
            ''' Результат сервера
            ''' </summary>
            Public Property result As List(Of JSON_UpdateSharedFilePermission_Result)
        End Class
        ''' <summary>
        ''' Результат сервера
        ''' </summary>
        Public Class JSON_UpdateSharedFilePermission_Result
            ''' <summary>
            ''' Ссылка (shareduserlist)
            ''' </summary>
            Public Property shareduserlist As String
        End Class

        ''' <summary>
        ''' Вставка контента в документ
        ''' </summary>
        Public Class JSON_UpdateFileContent
            ''' <summary>
            ''' Ответ запроса в JSON
            ''' </summary>
            Public Property JSON As JToken
            ''' <summary>
            ''' Ответ Сервера
            ''' </summary>
            Public Property response As List(Of JSON_UpdateFileContent_Response)
        End Class
        ''' <summary>
        ''' Ответ Сервера
        ''' </summary>
        Public Class JSON_UpdateFileContent_Response
            ''' <summary>
            ''' Ссылка
            ''' </summary>
            Public Property uri As String
            ''' <summary>
            ''' Текст ответа сервера
            ''' </summary>
            Public Property message As String
            ''' <summary>
            ''' Результат сервера
            ''' </summary>
            Public Property result As List(Of JSON_UpdateFileContent_Result)
        End Class
        ''' <summary>
        ''' Результат сервера
        ''' </summary>
        Public Class JSON_UpdateFileContent_Result
            ''' <summary>
            ''' Название документа(documentname)
            ''' </summary>
            Public Property documentname As String
            ''' <summary>
            ''' UUID документа
            ''' </summary>
            Public Property uploaddocid As String
        End Class

        ''' <summary>
        ''' Создания или обновление адреса на Zoho Public Cloud для предоставления защищенного доступа на проверку публичных документов, опубликованных через Zoho Docs.
        ''' https://www.zoho.com/docs/restapi/public-file-publish.html
        ''' </summary>
        Public Class JSON_PublicFile
            ''' <summary>
            ''' Результат запроса в JSON
            ''' </summary>
            Public Property JSON As JToken
            ''' <summary>
            ''' Структура JSON
            ''' </summary>
            Public Property response As JSON_PublicFile_Response
        End Class

        ''' <summary>
        ''' Ответ Сервера
        ''' </summary>
        Public Class JSON_PublicFile_Response
            ''' <summary>
            ''' As in the create reply, result is one object and not a list. The public link is
            ''' found at response.result.PublishURL.Url, and the DirectUrl and EmbedUrl variants are
            ''' derived from it.
            ''' </summary>
            Public Property result As JSON_PublicFile_Result
            ''' <summary>
            ''' Ссылка
            ''' </summary>
            Public Property uri As String
            ''' <summary>
            ''' Текст ответа сервера
            ''' </summary>
            Public Property message As String
        End Class
        ''' <summary>
        ''' Результаты сообщения сервера
        ''' </summary>
        Public Class JSON_PublicFile_Result
            ''' <summary>
            ''' Результаты сервера
            ''' </summary>
            Public Property PublishURL As JSON_PublicFile_Publishurl
        End Class
        ''' <summary>
        ''' Так как в элементе "MESSAGE" возвращается ссылка с разным форматом,
        ''' то мы сделали разные свойства (DirectUrl для CSS, EmbedUrl для iFrame)
        ''' </summary>
        Public Class JSON_PublicFile_Publishurl
            ''' <summary>
            ''' Поменяли имя свойства из "MESSAGE" на "Url"
            ''' </summary>
            <JsonProperty("MESSAGE")>
            Public Property Url As String
            ''' <summary>
            ''' Прямая ссылка
            ''' </summary>
            Public ReadOnly Property DirectUrl As String
                Get
                    ' Url is already a String, so ToString returns it as is. If the reply had no
                    ' MESSAGE key, Url is Nothing and reading DirectUrl throws
                    ' NullReferenceException instead of returning Nothing. Replace swaps every
                    ' occurrence of NT.J(300) with NT.J(313); if none is found, the link comes
                    ' back unchanged. Replace throws if the search value is Nothing or empty. The
                    ' value is computed on each read and never stored.
                    Dim x As String = Url.ToString.Replace(NT.J(300), NT.J(313))
                    Return x
                End Get
            End Property
            ''' <summary>
            ''' Ссылка на iFrame
            ''' </summary>
            Public ReadOnly Property EmbedUrl As String
                Get
                    ' This uses the same search value as DirectUrl and differs only in the
                    ' replacement, NT.J(334), so both links come from one MESSAGE string. The same
                    ' rules apply: a missing Url throws, an empty or Nothing search value throws,
                    ' and no match returns Url unchanged. Because there is no setter, Json.NET
                    ' skips this property when reading, but it still writes it when the object is
                    ' serialized.
                    Dim x As String = Url.ToString.Replace(NT.J(300), NT.J(334))
                    Return x
                End Get
            End Property

        End Class

    End Class

End Namespace
