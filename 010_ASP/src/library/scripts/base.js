// Scripts shared by the site's pages.
function showHelp(url) {
    window.open(url, 'help', 'width=520,height=600,scrollbars=1,resizable=1');
}
