/*
 * Stand-in for the SAT device (CF-e-SAT) and its vendor library, which can't be had here. Built to
 * sat.dll (a Linux shared object under the name config row 65 must end with), it exports the three
 * functions ModuloUteisSAT calls through its delegates. Those carry no calling-convention attribute
 * (Winapi: stdcall on 32-bit x86, the one native convention elsewhere) and marshal their strings as
 * ANSI (UTF-8 under Mono). The reply is a NUL-terminated UTF-8 string.
 *
 * Replies, pipe-separated as the program reads them (getCampo, ModuloExtratoSAT):
 *   status: session|10000|message|cod|SEFAZ message|serial number
 *   sale and cancellation: session|06000 or 07000|0000|message|cod|SEFAZ message|CF-e XML in
 *   base64|timestamp yyyyMMddHHmmss|"CFe" + 44-digit key|total|CPF or CNPJ|QR-code signature
 * The CF-e is the request the program sent with the fields the device adds (key, number, date and
 * time, emitter's name, total). CancelarUltimaVenda cancels only the last sale, which this stand-in
 * keeps in sat_ultima_venda.txt in the current folder (key, total).
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#if defined(__i386__)
#define API __attribute__((stdcall))
#else
#define API
#endif

#define SERIE "900000001"
static char *resposta;

/* Copies into out the text of the first <tag> found after "depois" in xml, or "". */
static void campo(const char *xml, const char *depois, const char *tag, char *out, size_t n) {
    char abre[64];
    const char *p = strstr(xml, depois);
    snprintf(abre, sizeof abre, "<%s>", tag);
    out[0] = 0;
    if (p && (p = strstr(p, abre))) {
        p += strlen(abre);
        size_t k = strcspn(p, "<");
        if (k >= n) k = n - 1;
        memcpy(out, p, k);
        out[k] = 0;
    }
}

/* Replaces the first "alvo" in s (malloc'd) by "novo"; frees s. */
static char *trocar(char *s, const char *alvo, const char *novo) {
    char *p = strstr(s, alvo);
    if (!p) return s;
    size_t a = p - s, la = strlen(alvo), ln = strlen(novo);
    char *r = malloc(strlen(s) - la + ln + 1);
    memcpy(r, s, a);
    memcpy(r + a, novo, ln);
    strcpy(r + a + ln, p + la);
    free(s);
    return r;
}

static char *base64(const char *s) {
    static const char t[] = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789+/";
    size_t n = strlen(s), j = 0;
    char *r = malloc(n / 3 * 4 + 5);
    for (size_t i = 0; i < n; i += 3) {
        unsigned v = (unsigned char)s[i] << 16 | (i + 1 < n ? (unsigned char)s[i + 1] << 8 : 0) | (i + 2 < n ? (unsigned char)s[i + 2] : 0);
        r[j++] = t[v >> 18 & 63];
        r[j++] = t[v >> 12 & 63];
        r[j++] = i + 1 < n ? t[v >> 6 & 63] : '=';
        r[j++] = i + 2 < n ? t[v & 63] : '=';
    }
    r[j] = 0;
    return r;
}

/* The 44-digit key: UF, year and month, CNPJ, model 59, serial, CF-e number, code, check digit. */
static void chave(int sessao, const char *cnpj, const struct tm *t, char *out) {
    int soma = 0, peso = 2;
    sprintf(out, "35%02d%02d%014lld59%s%06u%06u", t->tm_year % 100, t->tm_mon + 1, atoll(cnpj) % 100000000000000LL,
            SERIE, (unsigned)sessao % 1000000, (unsigned)(sessao * 7919LL % 1000000));
    for (int i = 42; i >= 0; i--) { soma += (out[i] - '0') * peso; peso = peso == 9 ? 2 : peso + 1; }
    sprintf(out + 43, "%d", 11 - soma % 11 >= 10 ? 0 : 11 - soma % 11);
}

/* Builds the reply from the request XML "cfe", the fields the device adds, and the total. */
static const char *responder(int sessao, const char *codigo, const char *mensagem, char *cfe,
                             const char *cnpj, const char *valor) {
    char k[64], cpf[20], hora[15], texto[512], *xml, *b64;
    time_t agora = time(NULL);
    struct tm *t = localtime(&agora);
    chave(sessao, cnpj, t, k);
    strftime(hora, sizeof hora, "%Y%m%d%H%M%S", t);
    campo(cfe, "<dest>", "CPF", cpf, sizeof cpf);
    if (!cpf[0]) campo(cfe, "<dest>", "CNPJ", cpf, sizeof cpf);

    snprintf(texto, sizeof texto, "<infCFe Id=\"CFe%s\" versao=\"0.07\" ", k);
    xml = trocar(cfe, "<infCFe ", texto);
    snprintf(texto, sizeof texto, "<ide><cUF>35</cUF><cNF>%06d</cNF><mod>59</mod><nserieSAT>%s</nserieSAT>"
             "<nCFe>%06d</nCFe><dEmi>%.8s</dEmi><hEmi>%s</hEmi><cDV>%c</cDV><tpAmb>2</tpAmb>",
             (int)(sessao * 7919LL % 1000000), SERIE, sessao % 1000000, hora, hora + 8, k[43]);
    xml = trocar(xml, "<ide>", texto);
    snprintf(texto, sizeof texto, "<emit><CNPJ>%s</CNPJ><xNome>EMITENTE DO SAT DE TESTES</xNome></emit>", cnpj);
    xml = trocar(xml, "<emit />", texto);
    xml = trocar(xml, "<IE>", "<xNome>EMITENTE DO SAT DE TESTES</xNome><IE>");
    snprintf(texto, sizeof texto, "<total><vCFe>%s</vCFe></total>", valor);
    xml = trocar(xml, "<total />", texto);
    snprintf(texto, sizeof texto, "<vCFe>%s</vCFe></total>", valor);
    if (!strstr(xml, "<vCFe>")) xml = trocar(xml, "</total>", texto);
    b64 = base64(xml);

    free(resposta);
    resposta = malloc(strlen(b64) + 1024);
    char *assinatura = base64(k);
    sprintf(resposta, "%d|%s|0000|%s|0000|Ambiente de testes: CF-e sem valor fiscal|%s|%s|CFe%s|%s|%s|%s",
                    sessao, codigo, mensagem, b64, hora, k, valor, cpf, assinatura);
    free(b64);
    free(assinatura);
    free(xml);
    return resposta;
}

API const char *ConsultarStatusOperacional(int numeroSessao, const char *codigoDeAtivacao) {
    static char r[128];
    snprintf(r, sizeof r, "%d|10000|Resposta com Sucesso.|0000||%s", numeroSessao, SERIE);
    return r;
}

API const char *EnviarDadosVenda(int numeroSessao, const char *codigoDeAtivacao, const char *dadosVenda) {
    char cnpj[20], valor[20];
    campo(dadosVenda, "<emit>", "CNPJ", cnpj, sizeof cnpj);
    campo(dadosVenda, "<pgto>", "vMP", valor, sizeof valor);
    const char *r = responder(numeroSessao, "06000", "Emitido com sucesso + conteúdo notas.", strdup(dadosVenda), cnpj, valor);
    FILE *f = fopen("sat_ultima_venda.txt", "w");
    if (f) { fprintf(f, "%.47s %s\n", strstr(r, "|CFe") + 1, valor); fclose(f); }
    return r;
}

API const char *CancelarUltimaVenda(int numeroSessao, const char *codigoDeAtivacao, const char *chave, const char *dadosCancelamento) {
    char ultima[48] = "", valor[20] = "", cnpj[15];
    FILE *f = fopen("sat_ultima_venda.txt", "r");
    if (f) { if (fscanf(f, "%47s %19s", ultima, valor) != 2) ultima[0] = 0; fclose(f); }
    if (strcmp(ultima, chave) != 0) {
        static char r[128];
        snprintf(r, sizeof r, "%d|07007|1999|Erro: CF-e não é o último emitido.|0000||", numeroSessao);
        return r;
    }
    snprintf(cnpj, sizeof cnpj, "%.14s", chave + 9);
    const char *r = responder(numeroSessao, "07000", "Cupom cancelado com sucesso + conteúdo CF-e-SAT cancelado.", strdup(dadosCancelamento), cnpj, valor);
    remove("sat_ultima_venda.txt");
    return r;
}
